' Copies one order detail record into a single row of the Uc_detail1 grid and stores the record
' and its breakdown entries in per-row collections. ue_detail_setdata works top to bottom. It
' optionally looks up the customer to show a balloon tip, using the caller's connection and
' transaction when they are given. It then writes the customer fields and the three product slots,
' each with its own font, colour and selectability rules, followed by delivery time, shipping and
' print settings. Finally it splits the utiwake entries by kbn into utiwakedata1_, utiwakedata2_
' and utiwakedata3_ and keeps the record in buydetail_, so the index row must already be valid for
' the grid and for those collections.
Imports System.Runtime.InteropServices
Imports cls
Imports cmn.cmnModule
Imports cls.init
Imports cls.str_buydetail
Imports cls.buydetail_m
Imports cls.buy_detail_utiwake
Imports cls.Cls_buykensyu
Imports cls.Cls_gyosyu
Imports cls.Cls_customer
Imports cls.Cls_syohin
Imports cls.DB_Shop


Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements If_plugin

#Region "内部処理"


    ''' <summary>
    ''' 注文明細を画面に設定する
    ''' </summary>
    ''' <param name="buydetail">注文明細クラス</param>
    ''' <param name="row">対象行</param>
    ''' <param name="con">DB接続(Option)</param>
    ''' <param name="tx">トランザクション(Option)</param>
    ''' <remarks></remarks>
    Private Sub ue_detail_setdata(ByVal buydetail As cls.str_buydetail, ByVal row As Integer, Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)

        'お客様ＩＤ()
        If buydetail.Customer_id = Nothing Then
            ' In Visual Basic a string equal to Nothing also matches "", so an empty ID clears the
            ' cell too, and no customer lookup or balloon tip happens for this row.
            Uc_detail1.SetValue(row, "customer_id", Nothing)
        Else
            ' Left-pads the ID with zeros to six characters for display, e.g. "123" becomes
            ' "000123"; an ID already six or more characters long is shown unchanged.
            Uc_detail1.SetValue(row, "customer_id", buydetail.Customer_id.PadLeft(6, "0"))

            Dim customerInfo As New cls.Cls_customer

            ' With no connection passed, the lookup overload without a connection is used.
            ' Otherwise the caller's connection and transaction are passed on, so the lookup runs
            ' within them.
            If con Is Nothing Then
                ' CLng raises an exception for an ID that is not numeric. Nothing here catches it,
                ' so it goes up to the caller and the rest of the row is left unfilled.
                If customerInfo.SearchKeyCustomer(CLng(buydetail.Customer_id), ClsGloval.gs_company) Then
                    ' The balloon tip is only shown when the search reports that the customer was
                    ' found; when it was not found, the row still gets the raw ID.
                    Call detail_showballoontip(customerInfo, row)
                    customerInfo.Dispose()
                End If
            Else
                ' Same lookup as above but sharing the caller's connection and transaction.
                If customerInfo.SearchKeyCustomer(CLng(buydetail.Customer_id), ClsGloval.gs_company, con, tx) Then
                    Call detail_showballoontip(customerInfo, row)
                    customerInfo.Dispose()
                End If
            End If


        End If

        'お客様名
        Uc_detail1.SetValue(row, "customer_name", buydetail.Customer_name)
        ' Name and honorific go into separate columns; the postcode written next has both
        ' full-width and half-width long-vowel dashes stripped before display.
        Uc_detail1.SetValue(row, "keisyo", buydetail.keisyo)

        'お客様名2
        Uc_detail1.SetValue(row, "customer_name2", buydetail.Customer_name2)

        'お客様郵便番号
        Uc_detail1.SetValue(row, "customer_zip", buydetail.Customer_zip.Replace("ー", "").Replace("ｰ", ""))

        'お客様住所１
        Uc_detail1.SetValue(row, "customer_add1", buydetail.Customer_add1)

        '条件によっては表示しない所
        Uc_detail1.SetValue(row, "customer_add2", buydetail.Customer_add2)
        Uc_detail1.SetValue(row, "customer_add3", buydetail.Customer_add3)

        Uc_detail1.SetValue(row, "customer_fax", buydetail.Customer_fax)


        Uc_detail1.SetValue(row, "customer_keitai", buydetail.Customer_keitai)

        'お客様電話番号
        Uc_detail1.SetValue(row, "customer_tel", buydetail.Customer_tel)

        'ヤマト発送サイズ
        If CStr(BlankCheckValue(buydetail.yprisize, TypeS.Str)).ToString <> "" Then
            ' The value is only written when BlankCheckValue gives non-empty text; otherwise the
            ' cell is cleared with Nothing rather than set to an empty string.
            Uc_detail1.SetValue(row, "yprisize", CStr(BlankCheckValue(buydetail.yprisize, TypeS.Str)).ToString)
        Else
            Uc_detail1.SetValue(row, "yprisize", Nothing)
        End If


        'ここから商品データ
        '-----------------------------------------------------------
        '商品１
        '-----------------------------------------------------------
        '商品１名称
        Try
            ' Counts the name's length in Shift_JIS bytes, where full-width characters take two
            ' bytes and half-width ones take one. For example, nine kanji give 18 bytes, which
            ' reaches the threshold below.
            Dim msbyteCount As Long = System.Text.Encoding.GetEncoding("shift_jis").GetByteCount(BlankCheckValue(buydetail.syohin_name1, TypeS.Str))
            ' The small-font rule only applies when gs_allSyoVisi is set; otherwise the name
            ' always uses the normal 9.75pt font.
            If ClsGloval.gs_allSyoVisi Then
                ' Names of 18 bytes or more get a 7pt font so that a long product name fits in the
                ' cell, e.g. 10 full-width characters (20 bytes) gives 7pt and 8 full-width
                ' characters (16 bytes) gives 9.75pt.
                If msbyteCount >= 18 Then
                    ' The last Font argument, 128, is the Shift-JIS GDI character set, needed for
                    ' the Japanese MS Gothic face.
                    Uc_detail1.Rows(row).Cells("syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 7, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                Else
                    Uc_detail1.Rows(row).Cells("syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1.Rows(row).Cells("syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            
        End Try
        '希望日時
        Try
            ' The wish-date and wish-time buttons appear only when Keikaku is on; any exception in
            ' this block is swallowed, leaving the cells as they were.
            If ClsGloval.ClsUnit.Keikaku Then
                Uc_detail1.Rows(row).Cells("cb_kibo").Visible = True
                Uc_detail1.Rows(row).Cells("cb_jikan").Visible = True

                ' A yellow (255,255,128) background marks an empty note, while a royal blue
                ' background with white text marks a note that is present, so the user can see at
                ' a glance which rows have wish notes.
                If CStr(BlankCheckValue(buydetail.kibo_biko, TypeS.Str)).ToString = "" Then
                    Uc_detail1.Rows(row).Cells("cb_kibo").Style.BackColor = Color.FromArgb(255, 255, 128)
                Else

                    Uc_detail1.Rows(row).Cells("cb_kibo").Style.BackColor = Color.RoyalBlue
                    Uc_detail1.Rows(row).Cells("cb_kibo").Style.ForeColor = Color.White

                End If
                ' Same colouring rule as the date button, driven by jikan_biko instead.
                If CStr(BlankCheckValue(buydetail.jikan_biko, TypeS.Str)).ToString = "" Then
                    Uc_detail1.Rows(row).Cells("cb_jikan").Style.BackColor = Color.FromArgb(255, 255, 128)
                Else
                    Uc_detail1.Rows(row).Cells("cb_jikan").Style.BackColor = Color.RoyalBlue
                    Uc_detail1.Rows(row).Cells("cb_jikan").Style.ForeColor = Color.White

                End If

            Else
                Uc_detail1.Rows(row).Cells("cb_kibo").Visible = False
                Uc_detail1.Rows(row).Cells("cb_jikan").Visible = False

            End If
        Catch ex As Exception
        End Try

        '商品１コード
        Uc_detail1.Rows(row).Cells("syohin_id1").Value = buydetail.syohin_id1

        '商品１名称
        Uc_detail1.Rows(row).Cells("syohin_name1").Value = buydetail.syohin_name1

        '商品１単価
        Try
            ' A unit price that Convert.ToDecimal rejects is shown as 0. The fallback is an
            ' Integer 0, so the cell's value type differs from the Decimal written on success.
            Uc_detail1.Rows(row).Cells("syohin_tanka1").Value = Convert.ToDecimal(buydetail.Syohin_tanka1)
        Catch ex As Exception
            ' Only the displayed value falls back to 0; buydetail.Syohin_tanka1 itself is left
            ' unchanged.
            Uc_detail1.Rows(row).Cells("syohin_tanka1").Value = CInt(0)
        End Try

        '商品１数量
        Try
            ' The quantity is converted to Int64; a value Convert.ToInt64 rejects, such as text
            ' that is not a whole number, displays as 0.
            Uc_detail1.Rows(row).Cells("syohin_su1").Value = Convert.ToInt64(buydetail.Syohin_su1)
        Catch ex As Exception
            Uc_detail1.Rows(row).Cells("syohin_su1").Value = CInt(0)
        End Try

        '商品１金額
        Try
            ' Same fallback rule as the quantity: a value that does not convert shows as 0.
            Uc_detail1.Rows(row).Cells("syohin_amount1").Value = Convert.ToInt64(buydetail.Syohin_amount1)
        Catch ex As Exception
            Uc_detail1.Rows(row).Cells("syohin_amount1").Value = CInt(0)
        End Try

        '商品１選択可否
        If buydetail.syo_flg1 = "1" Then
            ' Only a flag of exactly "1" makes the product name cell selectable with a white
            ' background. Any other value, including Nothing, locks it and greys it with
            ' (224,224,224).
            Uc_detail1.Rows(row).Cells("syohin_name1").Selectable = True
            Uc_detail1.Rows(row).Cells("syohin_name1").Style.BackColor = Color.White
        Else
            Uc_detail1.Rows(row).Cells("syohin_name1").Selectable = False
            Uc_detail1.Rows(row).Cells("syohin_name1").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        '-----------------------------------------------------------
        '商品２
        '-----------------------------------------------------------
        '商品２名称
        Try
            ' Same Shift_JIS byte-length font rule as product 1, applied to the second name.
            Dim msbyteCount As Long = System.Text.Encoding.GetEncoding("shift_jis").GetByteCount(BlankCheckValue(buydetail.syohin_name2, TypeS.Str))
            If ClsGloval.gs_allSyoVisi Then
                If msbyteCount >= 18 Then
                    Uc_detail1.Rows(row).Cells("syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 7, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                Else
                    Uc_detail1.Rows(row).Cells("syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1.Rows(row).Cells("syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception

        End Try

        '商品２コード
        Uc_detail1.SetValue(row, "syohin_id2", buydetail.syohin_id2)

        '商品２名称
        Uc_detail1.SetValue(row, "syohin_name2", buydetail.syohin_name2)

        '商品２単価
        Try
            ' Slots 2 and 3 write through Uc_detail1.SetValue, whereas slot 1 sets the cell Value
            ' directly; the fallback to 0 on a conversion failure is the same.
            Uc_detail1.SetValue(row, "syohin_tanka2", Convert.ToDecimal(buydetail.Syohin_tanka2))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "syohin_tanka2", CInt(0))
        End Try

        '商品２数量
        Try
            Uc_detail1.SetValue(row, "syohin_su2", Convert.ToInt64(buydetail.Syohin_su2))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "syohin_su2", CInt(0))
        End Try

        '商品２金額
        Try
            Uc_detail1.SetValue(row, "syohin_amount2", Convert.ToInt64(buydetail.Syohin_amount2))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "syohin_amount2", CInt(0))
        End Try

        '商品２選択可否
        If buydetail.syo_flg2 = "1" Then
            Uc_detail1.Rows(row).Cells("syohin_name2").Selectable = True
            Uc_detail1.Rows(row).Cells("syohin_name2").Style.BackColor = Color.White
        Else
            Uc_detail1.Rows(row).Cells("syohin_name2").Selectable = False
            Uc_detail1.Rows(row).Cells("syohin_name2").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        '-----------------------------------------------------------
        '商品３
        '-----------------------------------------------------------
        '商品３名称
        Try
            ' Same Shift_JIS byte-length font rule as products 1 and 2, applied to the third name.
            Dim msbyteCount As Long = System.Text.Encoding.GetEncoding("shift_jis").GetByteCount(BlankCheckValue(buydetail.syohin_name3, TypeS.Str))
            If ClsGloval.gs_allSyoVisi Then
                If msbyteCount >= 18 Then
                    Uc_detail1.Rows(row).Cells("syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 7, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                Else
                    Uc_detail1.Rows(row).Cells("syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1.Rows(row).Cells("syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception

        End Try
        '商品３コード
        Uc_detail1.SetValue(row, "syohin_id3", buydetail.syohin_id3)

        '商品３名称
        Uc_detail1.SetValue(row, "syohin_name3", buydetail.syohin_name3)

        '商品３単価
        Try
            ' Unit price for slot 3, falling back to 0 when Convert.ToDecimal fails.
            Uc_detail1.SetValue(row, "syohin_tanka3", Convert.ToDecimal(buydetail.Syohin_tanka3))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "syohin_tanka3", CInt(0))
        End Try

        '商品３数量
        Try
            Uc_detail1.SetValue(row, "syohin_su3", Convert.ToInt64(buydetail.Syohin_su3))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "syohin_su3", CInt(0))
        End Try

        '商品３金額
        Try
            Uc_detail1.SetValue(row, "syohin_amount3", Convert.ToInt64(buydetail.Syohin_amount3))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "syohin_amount3", CInt(0))
        End Try

        '商品３選択可否
        If buydetail.syo_flg3 = "1" Then
            Uc_detail1.Rows(row).Cells("syohin_name3").Selectable = True
            Uc_detail1.Rows(row).Cells("syohin_name3").Style.BackColor = Color.White
        Else
            Uc_detail1.Rows(row).Cells("syohin_name3").Selectable = False
            Uc_detail1.Rows(row).Cells("syohin_name3").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        '-----------------------------------------------------------
        '発送希望日時
        '-----------------------------------------------------------

        If buydetail.haitatsu_kibo_dt <> "" Then
            ' A Nothing date also compares equal to "" in Visual Basic, so both empty and Nothing
            ' clear the cell.
            Uc_detail1.SetValue(row, "haitatsu_kibo_dt", buydetail.haitatsu_kibo_dt)
        Else
            Uc_detail1.SetValue(row, "haitatsu_kibo_dt", Nothing)
        End If

        '-----------------------------------------------------------
        '希望時間
        '-----------------------------------------------------------

        ''コンボボックスの仕様に変更
        If IsNumeric(buydetail.kibo_jikan) Then
            ' Int truncates toward negative infinity, so a value such as "12.5" becomes 12 before
            ' the range test.
            Dim ktmp As Object = Int(buydetail.kibo_jikan)

            ' Maps the stored hour onto the combo box's time slots: 1 to 11 becomes "9", and each
            ' pair 12-13, 14-15, 16-17, 18-19 and 20-21 becomes its first hour. For example, 15
            ' becomes "14", while 0, 22 or a negative hour clear the cell.
            If ktmp >= 1 AndAlso ktmp <= 11 Then
                Uc_detail1.SetValue(row, "kibo_jikan", "9")
            ElseIf ktmp >= 12 AndAlso ktmp <= 13 Then
                Uc_detail1.SetValue(row, "kibo_jikan", "12")
            ElseIf ktmp >= 14 AndAlso ktmp <= 15 Then
                Uc_detail1.SetValue(row, "kibo_jikan", "14")
            ElseIf ktmp >= 16 AndAlso ktmp <= 17 Then
                Uc_detail1.SetValue(row, "kibo_jikan", "16")
            ElseIf ktmp >= 18 AndAlso ktmp <= 19 Then
                Uc_detail1.SetValue(row, "kibo_jikan", "18")
            ElseIf ktmp >= 20 AndAlso ktmp <= 21 Then
                Uc_detail1.SetValue(row, "kibo_jikan", "20")
            Else
                Uc_detail1.SetValue(row, "kibo_jikan", Nothing)
            End If
        End If

        ' These checks run after the mapping. An empty or "0" raw value always ends up as Nothing.
        ' A non-numeric value skips the mapping above, so the cell keeps whatever it held before,
        ' unless that is "0".
        If CStr(BlankCheckValue(buydetail.kibo_jikan, TypeS.Str)).ToString = "" Then
            Uc_detail1.SetValue(row, "kibo_jikan", Nothing)
        End If
        If CStr(BlankCheckValue(buydetail.kibo_jikan, TypeS.Str)).ToString = "0" Then
            Uc_detail1.SetValue(row, "kibo_jikan", Nothing)
        End If
        ' This check reads back the cell itself, so a leftover "0" from an earlier fill of this
        ' row is also cleared.
        If CStr(BlankCheckValue(Uc_detail1.GetValue(row, "kibo_jikan"), TypeS.Str)).ToString = "0" Then
            Uc_detail1.SetValue(row, "kibo_jikan", Nothing)
        End If

        '-----------------------------------------------------------
        'クール送料
        '-----------------------------------------------------------
        If CStr(BlankCheckValue(buydetail.coolsoryo, TypeS.Str)).ToString = "" Then
            ' An empty cool-delivery charge is shown as the string "0", not left blank.
            Uc_detail1.SetValue(row, "coolsoryo", "0")
        Else
            Uc_detail1.SetValue(row, "coolsoryo", buydetail.coolsoryo)
        End If
        '-----------------------------------------------------------
        '印字フラグ
        '-----------------------------------------------------------
        If buydetail.print_flg = "1" Then
            ' Only "1" ticks the print flag; any other value, including Nothing, unticks it.
            Uc_detail1.SetValue(row, "print_flg", True)
        Else
            Uc_detail1.SetValue(row, "print_flg", False)

        End If
        '-----------------------------------------------------------
        '送り状種類
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_okurijo", buydetail.dentype)
        ' The same dentype code feeds both the slip-type column and the slip-name column.
        Uc_detail1.SetValue(row, "denname", buydetail.dentype)
        ' Code "999" locks and greys the print count cell; every other code, including an empty
        ' one, makes it editable with a white background.
        If buydetail.dentype = "999" Then
            Uc_detail1.Rows(row).Cells("print_su").Selectable = False
            Uc_detail1.Rows(row).Cells("print_su").Style.BackColor = Color.FromArgb(224, 224, 224)

        Else
            Uc_detail1.Rows(row).Cells("print_su").Selectable = True
            Uc_detail1.Rows(row).Cells("print_su").Style.BackColor = Color.White

        End If


        '-----------------------------------------------------------
        '送料
        '-----------------------------------------------------------
        Try
            ' If the shipping charge does not convert to Int64, the cell shows 0 and
            ' buydetail.Soryo is overwritten with "0". The record stored in buydetail_(row) at the
            ' end therefore carries "0" instead of the unconvertible text.
            Uc_detail1.SetValue(row, "soryo", Convert.ToInt64(buydetail.Soryo))
        Catch ex As Exception
            Uc_detail1.SetValue(row, "soryo", CInt(0))
            buydetail.Soryo = "0"
        End Try

        '-----------------------------------------------------------
        '印刷部数
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "print_su", BlankCheckValue(buydetail.print_su, TypeS.Num))
        ' Both print counts pass through BlankCheckValue with TypeS.Num before being written.
        Uc_detail1.SetValue(row, "print_su_koguti", BlankCheckValue(buydetail.print_su_koguti, TypeS.Num))
        '-----------------------------------------------------------
        'のし
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_Noshi", buydetail.nosi)
        ' The nosi value feeds both the is_Noshi and noshi_name columns, as dentype does for the
        ' slip columns.
        Uc_detail1.SetValue(row, "noshi_name", buydetail.nosi)

        '-----------------------------------------------------------
        '適用コード
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "tekiyo_cd", buydetail.tekiyo_cd)

        '-----------------------------------------------------------
        'is_組み合わせ１
        '-----------------------------------------------------------
        If buydetail.is_kumi1 = "1" Then
            ' Combination flags follow the same rule as the print flag: only "1" gives True.
            Uc_detail1.SetValue(row, "is_kumi1", True)
        Else
            Uc_detail1.SetValue(row, "is_kumi1", False)
        End If
        '-----------------------------------------------------------
        'is_組み合わせ２
        '-----------------------------------------------------------
        If buydetail.is_kumi2 = "1" Then
            Uc_detail1.SetValue(row, "is_kumi2", True)
        Else
            Uc_detail1.SetValue(row, "is_kumi2", False)
        End If
        '-----------------------------------------------------------
        'is_組み合わせ３
        '-----------------------------------------------------------
        If buydetail.is_kumi3 = "1" Then
            ' Third combination flag; any value other than "1" writes False.
            Uc_detail1.SetValue(row, "is_kumi3", True)
        Else
            Uc_detail1.SetValue(row, "is_kumi3", False)
        End If
        '-----------------------------------------------------------
        'is_重量１
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_juryo1", Convert.ToDecimal(BlankCheckValue(buydetail.juryo1, TypeS.Num)))
        '-----------------------------------------------------------
        'is_重量２
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_juryo2", Convert.ToDecimal(BlankCheckValue(buydetail.juryo2, TypeS.Num)))
        '-----------------------------------------------------------
        'is_重量３
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_juryo3", Convert.ToDecimal(BlankCheckValue(buydetail.juryo3, TypeS.Num)))
        '-----------------------------------------------------------
        'is_送料明細書コード１
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_soryoGroup1", CStr(BlankCheckValue(buydetail.group1, TypeS.Str)).ToString)
        '-----------------------------------------------------------
        'is_送料明細書コード2
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_soryoGroup2", CStr(BlankCheckValue(buydetail.group2, TypeS.Str)).ToString)
        '-----------------------------------------------------------
        'is_送料明細書コード3
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_soryoGroup3", CStr(BlankCheckValue(buydetail.group3, TypeS.Str)).ToString)

        '-----------------------------------------------------------
        'is_小口送り状種類
        '-----------------------------------------------------------
        Uc_detail1.SetValue(row, "is_koguti", CStr(BlankCheckValue(buydetail.KogutiDentype, TypeS.Str)).ToString)

        ' The small-parcel print count can only be edited when a small-parcel slip type is set; a
        ' Nothing type compares equal to "" and locks the cell.
        If buydetail.KogutiDentype <> "" Then
            Uc_detail1.Rows(row).Cells("print_su_koguti").Selectable = True
            Uc_detail1.Rows(row).Cells("print_su_koguti").Style.BackColor = Color.White
        Else
            Uc_detail1.Rows(row).Cells("print_su_koguti").Selectable = False
            Uc_detail1.Rows(row).Cells("print_su_koguti").Style.BackColor = Color.FromArgb(224, 224, 224)

        End If

        '-----------------------------------------------------------
        'is_内訳コードリスト１ -但し不要だが追加情報に載せる
        '-----------------------------------------------------------
        If buydetail.utiwake Is Nothing Then

        Else
            ' One list per product slot; the entries are grouped by their kbn value below.
            Dim utiwakedata1 As New List(Of buy_detail_utiwake)
            Dim utiwakedata2 As New List(Of buy_detail_utiwake)
            Dim utiwakedata3 As New List(Of buy_detail_utiwake)

            ' Iterates over utiwake.Clone, skipping Nothing entries, and routes each entry by its
            ' trimmed kbn: "1", "2" and "3" go to the matching list and any other value is
            ' dropped. For example, kbn " 2 " lands in the second list.
            For Each utiwakedata As buy_detail_utiwake In buydetail.utiwake.Clone
                If utiwakedata Is Nothing Then
                    Continue For
                End If
                Select Case utiwakedata.kbn.Trim
                    Case "1"
                        utiwakedata1.Add(utiwakedata)
                    Case "2"
                        utiwakedata2.Add(utiwakedata)
                    Case "3"
                        utiwakedata3.Add(utiwakedata)

                End Select
            Next
            '内訳データのセット
            utiwakedata1_(row) = utiwakedata1
            ' The three lists replace this row's earlier lists only when utiwake is not Nothing;
            ' with Nothing, whatever lists the row held before are kept.
            utiwakedata2_(row) = utiwakedata2
            utiwakedata3_(row) = utiwakedata3
        End If


        '商品データを保存する
        buydetail_(row) = buydetail

    End Sub


#End Region


End Class
