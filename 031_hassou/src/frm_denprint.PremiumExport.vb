' Fills a caller-supplied string array with the fields of one shipping slip, read from the query
' that CreatePremiumExportSQL builds from the slip number, its registration date and the detail
' row number. premiumexport opens a connection, runs that query and copies each column into a
' fixed array slot from 0 to 80. On the way, the print conditions in the Cls_PrintJoken object
' blank or replace fields. The carrier code unsokbn ("kuro", "sagawa" or "sagawatyaku") chooses
' the encoding of item text, cool class, delivery date and time slot. The array and the Boolean
' result are the only outputs, so callers must pass an array of at least 81 elements and read it
' after a True return.
Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form

    Implements cls.If_plugin

    ''' <summary>
    ''' Returns True once the query has been read without an exception, and False if the connection
    ''' helper fails or any step throws. The fields go into ls_val in place; slots not named below
    ''' keep whatever the caller put there. buy supplies the slip keys and customer, buydetail the
    ''' row number and customer, j the print switches, and unsokbn the carrier code.
    ''' </summary>
    Private Function premiumexport(ByVal buy As cls.str_buy _
                           , ByVal buydetail As cls.str_buydetail _
                           , ByVal j As cls.Cls_PrintJoken _
                           , ByRef ls_val() As String _
                           , ByVal unsokbn As String) As Boolean

        ' The result stays False on every early exit. It becomes True only at the very end, after
        ' the reader and command have been disposed.
        premiumexport = False

        Dim conn As New OleDb.OleDbConnection
        ' When the connection helper reports failure, the function returns False at once, with no
        ' message and without opening anything.
        If cmn.modMSSSql.MSSSqlConnect(conn, True) = False Then
            Exit Function
        End If

        'コネクション
        Try

            Using cmd As New System.Data.OleDb.OleDbCommand

                cmd.Connection = conn
                ' The connection is opened inside the Try so an open failure reaches the message
                ' box below. It is not in a Using block, so every exit path closes it by hand.
                conn.Open()

                'SQL文
                cmd.CommandText = CreatePremiumExportSQL(buy.Denno, buy.den_toroku_dt, buydetail.row_no)
                'データ取得
                Using dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()
                    ' With no matching row, ls_val is left as passed in, yet the function still
                    ' returns True.
                    If dr.HasRows = True Then

                        ' Every row writes the same slots, so if the query returns more than one
                        ' row, the values of the last row are the ones the caller sees.
                        While dr.Read

                            ' BlankCheckValue is given the column value and a type flag; its
                            ' result is turned into text with ToString before it is stored.
                            ls_val(0) = cmn.cmnModule.BlankCheckValue(dr("管理番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(1) = cmn.cmnModule.BlankCheckValue(dr("会社CD"), cmn.cmnModule.TypeS.Str).ToString

                            ' With DennoNonPrint set, the reception number slot is blanked instead
                            ' of read.
                            If j.DennoNonPrint = True Then
                                ls_val(2) = ""
                            Else
                                ls_val(2) = cmn.cmnModule.BlankCheckValue(dr("受付番号"), cmn.cmnModule.TypeS.Str).ToString

                            End If

                            ' A fixed reception date from the print conditions replaces the
                            ' database one, each part space-padded to width. For example, year
                            ' 2025, month 3, day 7 gives "2025/ 3/ 7", not zero-padded.
                            If j.UketukeSitei = True Then
                                ls_val(3) = j.UketukeYear.PadLeft(4) & "/" & j.UketukeMonth.PadLeft(2) & "/" & j.UketukeDay.PadLeft(2)
                            Else
                                ls_val(3) = cmn.cmnModule.BlankCheckValue(dr("受付日"), cmn.cmnModule.TypeS.Str).ToString
                            End If
                            ' UketukeNonPrint is checked after both branches above, so it blanks
                            ' slot 3 whether the date came from the database or from the print
                            ' conditions.
                            If j.UketukeNonPrint = True Then
                                ls_val(3) = ""
                            End If

                            ls_val(4) = cmn.cmnModule.BlankCheckValue(dr("行番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(5) = cmn.cmnModule.BlankCheckValue(dr("入力順番"), cmn.cmnModule.TypeS.Str).ToString
                            ' The client ID is filled only when CustNoPrint is True and is blank
                            ' otherwise; slot 19 for the recipient ID follows the same rule.
                            If j.CustNoPrint = True Then
                                ls_val(6) = cmn.cmnModule.BlankCheckValue(dr("依頼主ID"), cmn.cmnModule.TypeS.Str).ToString
                            Else
                                ls_val(6) = ""
                            End If
                            ls_val(7) = cmn.cmnModule.BlankCheckValue(dr("依頼主名"), cmn.cmnModule.TypeS.Str).ToString

                            Dim ls_keisyo As String = cmn.cmnModule.BlankCheckValue(dr("依頼主敬称"), cmn.cmnModule.TypeS.Str).ToString
                            ' Honorific codes become their printed words: "001" gives 様, "002"
                            ' gives 御中, "003" gives 先生, and any other code, including blank, gives
                            ' an empty string.
                            Select Case (ls_keisyo)
                                Case "001"
                                    ls_val(8) = "様"
                                Case "002"
                                    ls_val(8) = "御中"
                                Case "003"
                                    ls_val(8) = "先生"
                                Case Else
                                    ls_val(8) = ""
                            End Select

                            ls_val(9) = cmn.cmnModule.BlankCheckValue(dr("依頼主ｶﾅ"), cmn.cmnModule.TypeS.Str).ToString
                            ' Postal codes are right-aligned in seven characters and get a hyphen
                            ' after the third. "1234567" becomes "123-4567", while a five-digit
                            ' "12345" becomes "  12345" and then "  1-2345". Input longer than
                            ' seven characters is not cut, so "12345678" becomes "123-45678".
                            ls_val(10) = cmn.cmnModule.BlankCheckValue(dr("依頼主郵便番号"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(7, " ").Insert(3, "-")

                            ls_val(11) = cmn.cmnModule.BlankCheckValue(dr("依頼主住所1"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(12) = cmn.cmnModule.BlankCheckValue(dr("依頼主住所2"), cmn.cmnModule.TypeS.Str).ToString

                            ls_val(13) = cmn.cmnModule.BlankCheckValue(dr("依頼主会社様方"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(14) = cmn.cmnModule.BlankCheckValue(dr("依頼主電話番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(15) = cmn.cmnModule.BlankCheckValue(dr("依頼主FAX番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(16) = cmn.cmnModule.BlankCheckValue(dr("依頼主携帯番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(17) = cmn.cmnModule.BlankCheckValue(dr("依頼主email"), cmn.cmnModule.TypeS.Str).ToString
                            ' Slots 73 and 79 repeat the client's full address (address 1 and 2
                            ' joined with no separator) and e-mail. The TakuhaiPrint switch below
                            ' must clear or replace them together with slots 11, 12 and 17.
                            ls_val(73) = cmn.cmnModule.BlankCheckValue(dr("依頼主住所1"), cmn.cmnModule.TypeS.Str).ToString & cmn.cmnModule.BlankCheckValue(dr("依頼主住所2"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(79) = cmn.cmnModule.BlankCheckValue(dr("依頼主email"), cmn.cmnModule.TypeS.Str).ToString

                            ' Only when the order's customer equals the detail row's customer can
                            ' the client block in slots 6 to 17, 73 and 79 be replaced. Any
                            ' TakuhaiPrinting value besides the two handled cases leaves the
                            ' client data as read above.
                            If buy.Customer_id = buydetail.Customer_id Then

                                Select Case j.TakuhaiPrinting

                                    ' NonPrint clears the whole client block, including the
                                    ' combined address and the duplicate e-mail in slots 73 and
                                    ' 79.
                                    Case cls.Cls_PrintJoken.TakuhaiPrint.NonPrint

                                        ls_val(6) = ""
                                        ls_val(7) = ""
                                        ls_val(8) = ""
                                        ls_val(9) = ""
                                        ls_val(10) = ""
                                        ls_val(11) = ""
                                        ls_val(12) = ""
                                        ls_val(13) = ""
                                        ls_val(14) = ""
                                        ls_val(15) = ""
                                        ls_val(16) = ""
                                        ls_val(17) = ""
                                        ls_val(73) = ""
                                        ls_val(79) = ""

                                    ' TakuhaiPrint puts the shipper's data in the client slots.
                                    ' The shipper's farm name goes in the company slot 13 and 会社CD
                                    ' in the ID slot 6, while the honorific, kana and mobile slots
                                    ' are left blank.
                                    Case cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint
                                        '顧客（依頼主）
                                        '発送元
                                        If j.CustNoPrint = True Then
                                            ls_val(6) = cmn.cmnModule.BlankCheckValue(dr("会社CD"), cmn.cmnModule.TypeS.Str).ToString
                                        Else
                                            ls_val(6) = ""
                                        End If
                                        ls_val(7) = cmn.cmnModule.BlankCheckValue(dr("発送元代表者名"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(8) = ""
                                        ls_val(9) = ""
                                        ' The shipper postal code is padded and hyphenated the
                                        ' same way as the client code above.
                                        ls_val(10) = cmn.cmnModule.BlankCheckValue(dr("発送元郵便番号"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(7, " ").Insert(3, "-")
                                        ls_val(11) = cmn.cmnModule.BlankCheckValue(dr("発送元住所１"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(12) = cmn.cmnModule.BlankCheckValue(dr("発送元住所２"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(13) = cmn.cmnModule.BlankCheckValue(dr("発送元農園名"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(14) = cmn.cmnModule.BlankCheckValue(dr("発送元電話番号"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(15) = cmn.cmnModule.BlankCheckValue(dr("発送元FAX番号"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(16) = ""
                                        ls_val(17) = cmn.cmnModule.BlankCheckValue(dr("発送元Email"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(79) = cmn.cmnModule.BlankCheckValue(dr("発送元Email"), cmn.cmnModule.TypeS.Str).ToString
                                        ls_val(73) = cmn.cmnModule.BlankCheckValue(dr("発送元住所１"), cmn.cmnModule.TypeS.Str).ToString & cmn.cmnModule.BlankCheckValue(dr("発送元住所２"), cmn.cmnModule.TypeS.Str).ToString
                                End Select

                            End If

                            ' From here on, the recipient fields are filled for every row,
                            ' whatever the client block replacement did.
                            ls_val(18) = cmn.cmnModule.BlankCheckValue(dr("依頼主欄備考"), cmn.cmnModule.TypeS.Str).ToString
                            If j.CustNoPrint = True Then
                                ls_val(19) = cmn.cmnModule.BlankCheckValue(dr("届け先ID"), cmn.cmnModule.TypeS.Str).ToString
                            Else
                                ls_val(19) = ""
                            End If
                            ls_val(20) = cmn.cmnModule.BlankCheckValue(dr("届け先名"), cmn.cmnModule.TypeS.Str).ToString

                            ls_val(21) = cmn.cmnModule.BlankCheckValue(dr("届け先敬称"), cmn.cmnModule.TypeS.Str).ToString
                            ls_keisyo = cmn.cmnModule.BlankCheckValue(dr("届け先敬称"), cmn.cmnModule.TypeS.Str).ToString

                            ' Slot 21 is first given the raw honorific code and then mapped by the
                            ' same "001", "002", "003" table as the client honorific, so only the
                            ' printed word or blank remains.
                            Select Case (ls_keisyo)
                                Case "001"
                                    ls_val(21) = "様"
                                Case "002"
                                    ls_val(21) = "御中"
                                Case "003"
                                    ls_val(21) = "先生"
                                Case Else
                                    ls_val(21) = ""
                            End Select

                            ls_val(22) = cmn.cmnModule.BlankCheckValue(dr("届け先ｶﾅ"), cmn.cmnModule.TypeS.Str).ToString
                            ' The recipient postal code uses the same pad-to-seven and
                            ' hyphen-after-three rule.
                            ls_val(23) = cmn.cmnModule.BlankCheckValue(dr("届け先郵便番号"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(7, " ").Insert(3, "-")

                            ls_val(24) = cmn.cmnModule.BlankCheckValue(dr("届け先住所1"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(25) = cmn.cmnModule.BlankCheckValue(dr("届け先住所2"), cmn.cmnModule.TypeS.Str).ToString

                            ls_val(26) = cmn.cmnModule.BlankCheckValue(dr("届け先会社様方"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(27) = cmn.cmnModule.BlankCheckValue(dr("届け先電話番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(28) = cmn.cmnModule.BlankCheckValue(dr("届け先FAX番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(29) = cmn.cmnModule.BlankCheckValue(dr("届け先携帯番号"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(30) = cmn.cmnModule.BlankCheckValue(dr("届け先email"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(80) = cmn.cmnModule.BlankCheckValue(dr("届け先email"), cmn.cmnModule.TypeS.Str).ToString
                            ' Slots 74 and 80 duplicate the recipient's joined address and e-mail,
                            ' in the same way as slots 73 and 79 for the client.
                            ls_val(74) = cmn.cmnModule.BlankCheckValue(dr("届け先住所1"), cmn.cmnModule.TypeS.Str).ToString & cmn.cmnModule.BlankCheckValue(dr("届け先住所2"), cmn.cmnModule.TypeS.Str).ToString

                            ' Each of the three item lines is printed only when its print flag
                            ' reads exactly "1". Any other value clears all seven slots of that
                            ' line, including its summary text in 76, 77 or 78.
                            If cmn.cmnModule.BlankCheckValue(dr("商品名1印字"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                                ls_val(31) = cmn.cmnModule.BlankCheckValue(dr("商品番号1"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(32) = cmn.cmnModule.BlankCheckValue(dr("商品分類1"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(33) = cmn.cmnModule.BlankCheckValue(dr("商品名1"), cmn.cmnModule.TypeS.Str).ToString
                                ' Quantity, unit price and amount are read with the Num type flag,
                                ' while the code, category and name use Str.
                                ls_val(34) = cmn.cmnModule.BlankCheckValue(dr("商品数量1"), cmn.cmnModule.TypeS.Num).ToString
                                ls_val(35) = cmn.cmnModule.BlankCheckValue(dr("商品単価1"), cmn.cmnModule.TypeS.Num).ToString
                                ls_val(36) = cmn.cmnModule.BlankCheckValue(dr("商品金額1"), cmn.cmnModule.TypeS.Num).ToString
                                ' The quantity is checked as text against both "0" and blank. In
                                ' either case the summary holds only the item name; otherwise it
                                ' gets " × " and the quantity, so name A with quantity 3 gives "A
                                ' × 3".
                                If cmn.cmnModule.BlankCheckValue(dr("商品数量1"), cmn.cmnModule.TypeS.Str).ToString = "0" Or
                                cmn.cmnModule.BlankCheckValue(dr("商品数量1"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                                    ls_val(76) = cmn.cmnModule.BlankCheckValue(dr("商品名1"), cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    ls_val(76) = cmn.cmnModule.BlankCheckValue(dr("商品名1"), cmn.cmnModule.TypeS.Str).ToString + " × " + cmn.cmnModule.BlankCheckValue(dr("商品数量1"), cmn.cmnModule.TypeS.Num).ToString
                                End If
                                ' For the "kuro" code the summary keeps its text as built. Other
                                ' codes not listed also leave it unchanged.
                                Select Case (unsokbn)
                                    Case "kuro"
                                        Try
                                            ls_val(76) = ls_val(76)
                                        Catch ex As Exception

                                        End Try

                                    Case "sagawa",
                                "sagawatyaku"
                                        Try
                                            ls_val(76) = StrConv(ls_val(76), VbStrConv.Wide)
                                        Catch ex As Exception

                                        End Try

                                    Case Else

                                End Select
                            Else
                                ' With the print flag off, the line is blanked rather than left
                                ' with values from the caller or from an earlier row.
                                ls_val(31) = ""
                                ls_val(32) = ""
                                ls_val(33) = ""
                                ls_val(34) = ""
                                ls_val(35) = ""
                                ls_val(36) = ""
                                ls_val(76) = ""
                            End If

                            If cmn.cmnModule.BlankCheckValue(dr("商品名2印字"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                                ls_val(37) = cmn.cmnModule.BlankCheckValue(dr("商品番号2"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(38) = cmn.cmnModule.BlankCheckValue(dr("商品分類2"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(39) = cmn.cmnModule.BlankCheckValue(dr("商品名2"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(40) = cmn.cmnModule.BlankCheckValue(dr("商品数量2"), cmn.cmnModule.TypeS.Num).ToString
                                ls_val(41) = cmn.cmnModule.BlankCheckValue(dr("商品単価2"), cmn.cmnModule.TypeS.Num).ToString
                                ls_val(42) = cmn.cmnModule.BlankCheckValue(dr("商品金額2"), cmn.cmnModule.TypeS.Num).ToString
                                If cmn.cmnModule.BlankCheckValue(dr("商品数量2"), cmn.cmnModule.TypeS.Str).ToString = "0" Or
                                    cmn.cmnModule.BlankCheckValue(dr("商品数量2"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                                    ls_val(77) = cmn.cmnModule.BlankCheckValue(dr("商品名2"), cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    ls_val(77) = cmn.cmnModule.BlankCheckValue(dr("商品名2"), cmn.cmnModule.TypeS.Str).ToString + " × " + cmn.cmnModule.BlankCheckValue(dr("商品数量2"), cmn.cmnModule.TypeS.Num).ToString
                                End If
                                Select Case (unsokbn)
                                    Case "kuro"
                                        Try
                                            ls_val(77) = ls_val(77)
                                        Catch ex As Exception

                                        End Try

                                    Case "sagawa",
                                    "sagawatyaku"
                                        Try
                                            ls_val(77) = StrConv(ls_val(77), VbStrConv.Wide)
                                        Catch ex As Exception

                                        End Try
                                    Case Else
                                End Select
                            Else
                                ls_val(37) = ""
                                ls_val(38) = ""
                                ls_val(39) = ""
                                ls_val(40) = ""
                                ls_val(41) = ""
                                ls_val(42) = ""
                                ls_val(77) = ""
                            End If

                            If cmn.cmnModule.BlankCheckValue(dr("商品名3印字"), cmn.cmnModule.TypeS.Str).ToString = "1" Then
                                ls_val(43) = cmn.cmnModule.BlankCheckValue(dr("商品番号3"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(44) = cmn.cmnModule.BlankCheckValue(dr("商品分類3"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(45) = cmn.cmnModule.BlankCheckValue(dr("商品名3"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(46) = cmn.cmnModule.BlankCheckValue(dr("商品数量3"), cmn.cmnModule.TypeS.Num).ToString
                                ls_val(47) = cmn.cmnModule.BlankCheckValue(dr("商品単価3"), cmn.cmnModule.TypeS.Num).ToString
                                ls_val(48) = cmn.cmnModule.BlankCheckValue(dr("商品金額3"), cmn.cmnModule.TypeS.Num).ToString
                                If cmn.cmnModule.BlankCheckValue(dr("商品数量3"), cmn.cmnModule.TypeS.Str).ToString = "0" Or
                                cmn.cmnModule.BlankCheckValue(dr("商品数量3"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                                    ls_val(78) = cmn.cmnModule.BlankCheckValue(dr("商品名3"), cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    ls_val(78) = cmn.cmnModule.BlankCheckValue(dr("商品名3"), cmn.cmnModule.TypeS.Str).ToString + " × " + cmn.cmnModule.BlankCheckValue(dr("商品数量3"), cmn.cmnModule.TypeS.Num).ToString
                                End If
                                Select Case (unsokbn)
                                    Case "kuro"
                                        Try
                                            ls_val(78) = ls_val(78)
                                        Catch ex As Exception

                                        End Try

                                    Case "sagawa",
                                    "sagawatyaku"
                                        Try
                                            ls_val(78) = StrConv(ls_val(78), VbStrConv.Wide)
                                        Catch ex As Exception

                                        End Try
                                    Case Else

                                End Select
                            Else
                                ls_val(43) = ""
                                ls_val(44) = ""
                                ls_val(45) = ""
                                ls_val(46) = ""
                                ls_val(47) = ""
                                ls_val(48) = ""
                                ls_val(78) = ""
                            End If

                            ' The goods total is always filled. The shipping fee below is blanked
                            ' when SoryoNonPrint is set.
                            ls_val(49) = cmn.cmnModule.BlankCheckValue(dr("商品合計金額"), cmn.cmnModule.TypeS.Num).ToString
                            If j.SoryoNonPrint = True Then
                                '送料印字なし
                                ls_val(50) = ""
                            Else
                                ls_val(50) = cmn.cmnModule.BlankCheckValue(dr("送料"), cmn.cmnModule.TypeS.Num).ToString
                            End If
                            ' The cool class is read as text and then recoded per carrier. Codes
                            ' other than "1" and "2" keep the value read from the database in slot
                            ' 51.
                            ls_val(51) = cmn.cmnModule.BlankCheckValue(dr("クール区分"), cmn.cmnModule.TypeS.Str).ToString
                            Select Case (unsokbn)
                                Case "kuro"
                                    Try
                                        ' For "kuro" the two codes swap, so "1" becomes "2" and
                                        ' "2" becomes "1".
                                        Select Case ls_val(51)
                                            Case "1"
                                                ls_val(51) = "2"
                                            Case "2"
                                                ls_val(51) = "1"
                                            Case Else

                                                ls_val(55) = ""

                                        End Select
                                    Catch ex As Exception

                                    End Try

                                Case "sagawa",
                                    "sagawatyaku"
                                    Try
                                        ' For the "sagawa" codes, "1" becomes "002" and "2"
                                        ' becomes "003", three-digit codes.
                                        Select Case ls_val(51)
                                            Case "1"
                                                ls_val(51) = "002"
                                            Case "2"
                                                ls_val(51) = "003"
                                            Case Else

                                                ls_val(55) = ""
                                        End Select
                                    Catch ex As Exception

                                    End Try

                                Case Else
                            End Select
                            ls_val(52) = cmn.cmnModule.BlankCheckValue(dr("総合計金額"), cmn.cmnModule.TypeS.Num).ToString
                            ls_val(53) = cmn.cmnModule.BlankCheckValue(dr("発送予定日"), cmn.cmnModule.TypeS.Str).ToString
                            ' With HaitatuNonPrint set, the requested delivery date is blank and
                            ' no carrier formatting is tried.
                            If j.HaitatuNonPrint = True Then
                                ls_val(54) = ""
                            Else
                                ls_val(54) = cmn.cmnModule.BlankCheckValue(dr("配達希望日"), cmn.cmnModule.TypeS.Str).ToString

                                Select Case (unsokbn)
                                    Case "kuro"
                                        Try
                                            ' For "kuro" the date is parsed and rewritten as
                                            ' "yyyy/MM/dd". If parsing fails, for example on a
                                            ' blank value, the exception is swallowed and slot 54
                                            ' keeps the raw text stored just above.
                                            ls_val(54) = Convert.ToDateTime(cmn.cmnModule.BlankCheckValue(dr("配達希望日"), cmn.cmnModule.TypeS.Str)).ToString("yyyy/MM/dd")
                                        Catch ex As Exception
                                        End Try

                                    Case "sagawa",
"sagawatyaku"
                                        Try
                                            ' For the "sagawa" codes the date is rewritten with no
                                            ' separators as "yyyyMMdd". The raw text again remains
                                            ' if it cannot be parsed.
                                            ls_val(54) = Convert.ToDateTime(cmn.cmnModule.BlankCheckValue(dr("配達希望日"), cmn.cmnModule.TypeS.Str)).ToString("yyyyMMdd")
                                        Catch ex As Exception

                                        End Try
                                    Case Else
                                End Select
                            End If
                            ' The requested delivery time is read as a number of hours and then
                            ' turned into a carrier slot code. A non-numeric or blank value makes
                            ' Convert.ToInt64 throw; this is caught, so the raw text stays in slot
                            ' 55.
                            ls_val(55) = cmn.cmnModule.BlankCheckValue(dr("配達希望時間"), cmn.cmnModule.TypeS.Str).ToString

                            Select Case (unsokbn)
                                Case "kuro"
                                    Try
                                        ' The cases are tried in order, so each value falls into
                                        ' the first bound it is below. For "kuro": under 12 gives
                                        ' "0812", 12 to 13 gives blank, 14 to 15 "1416", 16 to 17
                                        ' "1618", 18 to 19 "1820", 20 to 21 "1921", and 22 or more
                                        ' blank. A value of 15 gives "1416", and a negative value
                                        ' lands in the first case.
                                        Select Case Convert.ToInt64(ls_val(55))
                                            Case Is < 12
                                                ls_val(55) = "0812"
                                            Case Is < 14
                                                ls_val(55) = ""
                                            Case Is < 16
                                                ls_val(55) = "1416"
                                            Case Is < 18
                                                ls_val(55) = "1618"
                                            Case Is < 20
                                                ls_val(55) = "1820"
                                            Case Is < 22
                                                ls_val(55) = "1921"
                                            Case Else
                                                ls_val(55) = ""
                                        End Select
                                    Catch ex As Exception

                                    End Try

                                Case "sagawa",
                    "sagawatyaku"
                                    Try
                                        ' For the "sagawa" codes the slot is a two-digit start
                                        ' hour: under 12 gives "01", 12 to 13 "12", 14 to 15 "14",
                                        ' 16 to 17 "16", 18 to 20 "18", and 21 or more blank. A
                                        ' value of 15 gives "14", and 20 gives "18" here but
                                        ' "1921" for "kuro".
                                        Select Case Convert.ToInt64(ls_val(55))
                                            Case Is < 12
                                                ls_val(55) = "01"
                                            Case Is < 14
                                                ls_val(55) = "12"
                                            Case Is < 16
                                                ls_val(55) = "14"
                                            Case Is < 18
                                                ls_val(55) = "16"
                                            Case Is < 21
                                                ls_val(55) = "18"
                                            Case Else
                                                ls_val(55) = ""
                                        End Select
                                    Catch ex As Exception

                                    End Try

                                Case Else
                            End Select
                            If j.TekiyoPrint = True Then
                                ' The 適用 note and the のし name are each printed only when their
                                ' switch in the print conditions is True, and are blanked
                                ' otherwise.
                                ls_val(56) = cmn.cmnModule.BlankCheckValue(dr("適用"), cmn.cmnModule.TypeS.Str).ToString
                            Else
                                ls_val(56) = ""
                            End If
                            If j.NoshiPrint = True Then
                                ls_val(57) = cmn.cmnModule.BlankCheckValue(dr("のし名称"), cmn.cmnModule.TypeS.Str).ToString
                            Else
                                ls_val(57) = ""
                            End If
                            ' The print counts and the invoice name are stored as text without
                            ' checks, whatever the print conditions.
                            ls_val(58) = cmn.cmnModule.BlankCheckValue(dr("印刷枚数"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(59) = cmn.cmnModule.BlankCheckValue(dr("小口伝票印刷枚数"), cmn.cmnModule.TypeS.Str).ToString
                            ls_val(60) = cmn.cmnModule.BlankCheckValue(dr("送り状名称"), cmn.cmnModule.TypeS.Str).ToString
                            '発送元
                            If j.HasouPrint = True Then
                                ' The separate shipper block in slots 61 to 72 and 75 is filled
                                ' only when HasouPrint is True. This is independent of the
                                ' TakuhaiPrint replacement of the client block above, so the same
                                ' shipper data can appear in both places.
                                ls_val(61) = cmn.cmnModule.BlankCheckValue(dr("発送元農園名"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(62) = cmn.cmnModule.BlankCheckValue(dr("発送元代表者名"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(63) = cmn.cmnModule.BlankCheckValue(dr("発送元郵便番号"), cmn.cmnModule.TypeS.Str).ToString.PadLeft(7, " ").Insert(3, "-")
                                ls_val(64) = cmn.cmnModule.BlankCheckValue(dr("発送元住所１"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(65) = cmn.cmnModule.BlankCheckValue(dr("発送元住所２"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(66) = cmn.cmnModule.BlankCheckValue(dr("発送元電話番号"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(67) = cmn.cmnModule.BlankCheckValue(dr("発送元FAX番号"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(68) = cmn.cmnModule.BlankCheckValue(dr("発送元Email"), cmn.cmnModule.TypeS.Str).ToString
                                ls_val(75) = cmn.cmnModule.BlankCheckValue(dr("発送元住所１"), cmn.cmnModule.TypeS.Str).ToString & cmn.cmnModule.BlankCheckValue(dr("発送元住所２"), cmn.cmnModule.TypeS.Str).ToString
                                ' The global bank flag chooses the account shown. "1" fills the
                                ' bank name, branch, account number and holder. Any other value
                                ' blanks bank and branch and puts the postal account number and
                                ' holder into slots 71 and 72.
                                If Mod_variable.ClsGloval.gs_bankflg = "1" Then
                                    ls_val(69) = cmn.cmnModule.BlankCheckValue(dr("発送元銀行"), cmn.cmnModule.TypeS.Str).ToString
                                    ls_val(70) = cmn.cmnModule.BlankCheckValue(dr("発送元銀行支店"), cmn.cmnModule.TypeS.Str).ToString
                                    ls_val(71) = cmn.cmnModule.BlankCheckValue(dr("発送元銀行口座番号"), cmn.cmnModule.TypeS.Str).ToString
                                    ls_val(72) = cmn.cmnModule.BlankCheckValue(dr("発送元銀行口座名"), cmn.cmnModule.TypeS.Str).ToString
                                Else
                                    ls_val(69) = ""
                                    ls_val(70) = ""
                                    ls_val(71) = cmn.cmnModule.BlankCheckValue(dr("発送元郵便口座番号"), cmn.cmnModule.TypeS.Str).ToString
                                    ls_val(72) = cmn.cmnModule.BlankCheckValue(dr("発送元郵便口座名"), cmn.cmnModule.TypeS.Str).ToString
                                End If
                            Else
                                ' With HasouPrint off, every shipper slot is cleared, including
                                ' the joined address in slot 75.
                                ls_val(61) = ""
                                ls_val(62) = ""
                                ls_val(63) = ""
                                ls_val(64) = ""
                                ls_val(65) = ""
                                ls_val(66) = ""
                                ls_val(67) = ""
                                ls_val(68) = ""
                                ls_val(69) = ""
                                ls_val(70) = ""
                                ls_val(71) = ""
                                ls_val(72) = ""
                                ls_val(75) = ""
                            End If

                        End While
                    End If

                End Using

            End Using

        Catch ex As Exception
            ' Any exception in opening, querying or reading is shown to the user as a message box.
            ' The function then returns False, and slots written before the failure keep their new
            ' values.
            MessageBox.Show(ex.Message)
            ' The connection is closed here because it is not disposed by a Using block. The check
            ' on State avoids closing a connection that never opened.
            If conn.State = ConnectionState.Open Then conn.Close()
            Exit Function
        End Try

        ' On the normal path the reader and command are already disposed, and the connection is
        ' closed before success is reported.
        If conn.State = ConnectionState.Open Then conn.Close()

        ' True means only that no exception occurred. It is also returned when the query found no
        ' row and ls_val was never touched.
        premiumexport = True

    End Function
End Class
