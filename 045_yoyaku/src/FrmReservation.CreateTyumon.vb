' Builds delivery schedules and orders on the reservation form. CreateTempData writes one schedule
' row into w_yoteisakusei and tags it with the database login through SYSTEM_USER. CreateTyumon
' later reads back only the rows carrying the same login and company, ordered by yotei_dt, and
' turns each one into an order header and an order detail inside a single transaction.
' GetFirstWeekDay and GetWeekDay convert between a date and its "nth weekday of the month"
' position, while CheckYobi reports whether any weekday box is ticked. GetSyoyoNissu derives a day
' offset and a shipping fee from the total weight of the three period products.
Option Strict Off
Option Explicit On

Imports cls
Imports cmn
Imports GlovalValiable
Imports System.Data.OleDb
Partial Public Class FrmReservation
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    '曜日計算（第何週の何曜日か？）
    Private Function GetFirstWeekDay(ByVal kijun_dt As Date, ByVal yobi As DayOfWeek) As Integer
        Dim dt As Date
        Dim i As Integer

        ' Rebuilds the first of kijun_dt's month, so the weekday arithmetic below always starts
        ' from day 1.
        dt = Date.Parse(kijun_dt.ToString("yyyy/MM/01"))
        ' offset is the day number of the first yobi in the month. For example, if the 1st is a
        ' Wednesday (3) and yobi is Friday (5), then (5+8-4) Mod 7 + 1 = 3, the first Friday. When
        ' yobi equals the weekday of the 1st, the result is 7 Mod 7 + 1 = 1.
        Dim offset As Integer = (yobi + 8 - (dt.DayOfWeek + 1)) Mod 7 + 1
        dt = Date.Parse(kijun_dt.ToString("yyyy/MM/" & offset.ToString("00")))

        i = 1
        ' The loop stops only on exact equality, so kijun_dt must be a midnight date that falls on
        ' yobi. For example, if the first Friday is the 3rd and kijun_dt is Friday the 17th, dt
        ' steps 3, 10, 17 and the function returns 3 (third Friday).
        Do While dt <> kijun_dt
            '1週間ずつ加える
            dt = dt.AddDays(7)
            i = i + 1
        Loop

        Return i

    End Function


    ''' <summary>
    ''' 予定作成用の一時テーブルに1件登録する
    ''' </summary>
    Private Function CreateTempData(ByVal istr_Syukasiji As FrmReservation.StrSyukasiji) As Boolean

        Dim ls_reserve_no As Long
        Dim ls_den_toroku_dt As Date

        ' CLng throws if the label does not hold a number, so the reservation must already have a
        ' numeric key before a temp row can be written.
        ls_reserve_no = CLng(lbl_dbcd.Text)
        ls_den_toroku_dt = dtp_uketuke.Value.Date

        Dim cmntxt As String = ""
        ' sysuser is filled by the server's SYSTEM_USER rather than by a parameter, which is what
        ' lets CreateTyumon's SELECT pick out only this login's rows.
        cmntxt = " Insert Into w_yoteisakusei "
        cmntxt += "( company_cd, reserve_no, den_toroku_dt, kanrino, sysuser, syohin_id1, syohin_su1, syohin_tanka1, " & vbCrLf
        cmntxt += "syohin_amount1, syohin_name1, syo_flg1, syohin_id2, syohin_su2, syohin_tanka2, syohin_amount2, " & vbCrLf
        cmntxt += "syohin_name2, syo_flg2, syohin_id3, syohin_su3, syohin_tanka3, syohin_amount3, syohin_name3, " & vbCrLf
        cmntxt += "syo_flg3, haitatsu_kibo_dt, soryo, yotei_dt ) " & vbCrLf
        cmntxt += "Values ( ?, ?, ?, ?, SYSTEM_USER, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & vbCrLf
        cmntxt += "?, ? )"

        ' The placeholders are positional "?" marks, so the slots in paramVal must follow the
        ' column order of the INSERT. The @ names are labels only, and reordering the arrays
        ' without the column list would shift values into the wrong columns.
        Dim sqlparam(24) As String
        Dim paramVal(24) As String

        sqlparam(0) = "@company_cd"
        paramVal(0) = ClsGloval.gs_company
        sqlparam(1) = "@reserve_no"
        paramVal(1) = ls_reserve_no.ToString
        sqlparam(2) = "@den_toroku_dt"
        ' The registration date is sent as a yyyy/MM/dd string with no time part. The same format
        ' is used for den_toroku_dt in CreateTyumon.
        paramVal(2) = ls_den_toroku_dt.ToString("yyyy/MM/dd")
        sqlparam(3) = "@kanrino"
        paramVal(3) = istr_Syukasiji.kanrino.ToString
        sqlparam(4) = "@syohin_id1"
        paramVal(4) = istr_Syukasiji.SyohinId
        sqlparam(5) = "@syohin_su1"
        paramVal(5) = istr_Syukasiji.SyohinSu.ToString
        sqlparam(6) = "@syohin_tanka1"
        paramVal(6) = istr_Syukasiji.SyohinTanka.ToString
        sqlparam(7) = "@syohin_amount1"
        paramVal(7) = istr_Syukasiji.SyohinAmount.ToString
        sqlparam(8) = "@syohin_name1"
        paramVal(8) = istr_Syukasiji.SyohinName
        sqlparam(9) = "@syo_flg1"
        paramVal(9) = istr_Syukasiji.SyohinFlg

        sqlparam(10) = "@syohin_id2"
        paramVal(10) = istr_Syukasiji.SyohinId2
        sqlparam(11) = "@syohin_su2"
        paramVal(11) = istr_Syukasiji.SyohinSu2.ToString
        sqlparam(12) = "@syohin_tanka2"
        paramVal(12) = istr_Syukasiji.SyohinTanka2.ToString
        sqlparam(13) = "@syohin_amount2"
        paramVal(13) = istr_Syukasiji.SyohinAmount2.ToString
        sqlparam(14) = "@syohin_name2"
        paramVal(14) = istr_Syukasiji.SyohinName2
        sqlparam(15) = "@syo_flg2"
        paramVal(15) = istr_Syukasiji.SyohinFlg2

        sqlparam(16) = "@syohin_id3"
        paramVal(16) = istr_Syukasiji.SyohinId3
        sqlparam(17) = "@syohin_su3"
        paramVal(17) = istr_Syukasiji.SyohinSu3.ToString
        sqlparam(18) = "@syohin_tanka3"
        paramVal(18) = istr_Syukasiji.SyohinTanka3.ToString
        sqlparam(19) = "@syohin_amount3"
        paramVal(19) = istr_Syukasiji.SyohinAmount3.ToString
        sqlparam(20) = "@syohin_name3"
        paramVal(20) = istr_Syukasiji.SyohinName3
        sqlparam(21) = "@syo_flg3"
        paramVal(21) = istr_Syukasiji.SyohinFlg3

        sqlparam(22) = "@haitatsu_kibo_dt"
        paramVal(22) = istr_Syukasiji.KiboDt
        sqlparam(23) = "@soryo"
        paramVal(23) = istr_Syukasiji.Soryo.ToString
        sqlparam(24) = "@yotei_dt"
        paramVal(24) = istr_Syukasiji.YoteiDt

        ' On failure the function returns False. On success it sets the implicit return variable
        ' to True.
        If Not ParmExecute(cmntxt, sqlparam, paramVal, True) Then
            Return False
        End If

        CreateTempData = True '正常

    End Function


    ''' <summary>
    ''' flg is only ever set to True, never reset, so callers must start it at False. It ends True
    ''' if at least one of the seven weekday boxes (yobi1 to yobi6 and yobi0) is ticked.
    ''' </summary>
    Private Sub CheckYobi(ByRef flg As Boolean)
        With Me
            If ckb_c_yobi1.Checked = True Then
                flg = True
            ElseIf ckb_c_yobi2.Checked = True Then
                flg = True
            ElseIf ckb_c_yobi3.Checked = True Then
                flg = True
            ElseIf ckb_c_yobi4.Checked = True Then
                flg = True
            ElseIf ckb_c_yobi5.Checked = True Then
                flg = True
            ElseIf ckb_c_yobi6.Checked = True Then
                flg = True
            ElseIf ckb_c_yobi0.Checked = True Then
                flg = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' 品名と電種から頒布日数を取得
    ''' </summary>
    Private Sub GetSyoyoNissu(ByVal dentype As String, ByRef li_nissu As Integer, Optional ByRef ll_soryo As Long = 0)

        ' Adds up weight times quantity for the three period product lines, then looks up the lead
        ' time and the shipping fee for that total weight. li_nissu is returned as a negative day
        ' count, and ll_soryo receives the fee, or 0 when the lookup finds nothing.
        Dim bl_sts As Boolean
        Dim ld_juryo As Decimal
        Dim ld_suryo As Decimal
        Dim ld_sum_juryo As Decimal
        Dim lc_syohin As Cls_syohin
        Dim li_gozen_nissu As Integer
        Dim ls_soryogroup As String
        Dim ls_syohin As String
        Dim lc_cmn As ExTextBoxs.Cls_Cmn = New ExTextBoxs.Cls_Cmn

        '品名から頒布日数と送料取得
        lc_syohin = New Cls_syohin

        ld_sum_juryo = 0

        ' Quantities are typed with thousands separators, so ReleaseFormatText strips the "#,##0"
        ' formatting before BlankCheckValue turns a blank into a number.
        ls_syohin = Me.ListSyohin(Me.cmb_period_syohins.SelectedIndex)
        ld_suryo = CDec(BlankCheckValue(lc_cmn.ReleaseFormatText(Me.txb_period_syohin_su.Text, "#,##0", ExTextBoxs.Cls_Cmn.EnumAvailableType.None), TypeS.Num))
        bl_sts = lc_syohin.SearchKeySyohin(ls_syohin, ClsGloval.gs_company, Nothing, Nothing)

        If bl_sts = True Then
            ' The shipping group comes from the first product line only. Lines two and three
            ' contribute weight but never change ls_soryogroup, and an unknown first product
            ' leaves the group empty.
            ls_soryogroup = lc_syohin.SoryoGroup
            ld_juryo = lc_syohin.SyohinJuryo
            ld_juryo = ld_juryo * ld_suryo
        Else
            '存在しない場合、なし
            ls_soryogroup = ""
            ld_juryo = 0
        End If

        ' A product that is not found adds zero weight. For example, weights 2 and 3 with
        ' quantities 5 and 2 and a missing third product give 10 + 6 + 0 = 16.
        ld_sum_juryo = ld_sum_juryo + ld_juryo


        ls_syohin = Me.ListSyohin(Me.cmb_period_syohins2.SelectedIndex)
        ld_suryo = CDec(BlankCheckValue(lc_cmn.ReleaseFormatText(Me.txb_period_syohin_su2.Text, "#,##0", ExTextBoxs.Cls_Cmn.EnumAvailableType.None), TypeS.Num))

        bl_sts = lc_syohin.SearchKeySyohin(ls_syohin, ClsGloval.gs_company, Nothing, Nothing)

        If bl_sts = True Then
            ld_juryo = lc_syohin.SyohinJuryo
            ld_juryo = ld_juryo * ld_suryo
        Else
            '存在しない場合、なし
            ld_juryo = 0
        End If

        ld_sum_juryo = ld_sum_juryo + ld_juryo

        ls_syohin = Me.ListSyohin(Me.cmb_period_syohins3.SelectedIndex)
        ld_suryo = CDec(BlankCheckValue(lc_cmn.ReleaseFormatText(Me.txb_period_syohin_su3.Text, "#,##0", ExTextBoxs.Cls_Cmn.EnumAvailableType.None), TypeS.Num))

        bl_sts = lc_syohin.SearchKeySyohin(ls_syohin, ClsGloval.gs_company, Nothing, Nothing)

        If bl_sts = True Then
            ld_juryo = lc_syohin.SyohinJuryo
            ld_juryo = ld_juryo * ld_suryo
        Else
            '存在しない場合、なし
            ld_juryo = 0
        End If

        ld_sum_juryo = ld_sum_juryo + ld_juryo


        ' The total weight, shipping group and dentype together select one lead-time record, and
        ' is_add1 is passed through as the first key.
        bl_sts = lc_syohin.SearchKeyNissu(is_add1, ld_sum_juryo, ls_soryogroup, dentype, ClsGloval.gs_company, Nothing, Nothing)

        If bl_sts = True Then
            ' The day counts are negated so that callers can add them to a delivery date to move
            ' backwards. A SyoyoNissu of 3 becomes -3 and a GozenNissu of 1 becomes -1.
            li_nissu = CInt(BlankCheckValue(lc_syohin.SyoyoNissu, TypeS.Num) * -1)
            li_gozen_nissu = CInt(BlankCheckValue(lc_syohin.GozenNissu, TypeS.Num) * -1)
            ll_soryo = CLng(BlankCheckValue(lc_syohin.Soryo, TypeS.Num))
        Else
            '存在しない場合、なし
            li_nissu = 0
            li_gozen_nissu = 0
            ll_soryo = 0
        End If

        '希望時間帯が前半の場合（前半が移動している場合）
        '前半の場合
        If Me.cmb_kibojikan.SelectedIndex >= 0 Then

            ' For a selected time-slot value from 1 to 11, the extra morning days are added as
            ' well. In the example above the offset grows from -3 to -4.
            If Me.ListKibojikan.Item(Me.cmb_kibojikan.SelectedIndex) >= 1 And Me.ListKibojikan.Item(Me.cmb_kibojikan.SelectedIndex) <= 11 Then
                li_nissu = li_nissu + li_gozen_nissu
            End If

        End If

    End Sub

    ''' <summary>
    ''' Finds the date of the iNumber-th Week weekday in the given month, using the same
    ''' first-occurrence formula as GetFirstWeekDay plus (iNumber-1)*7 days. It returns False and
    ''' leaves NextDt unchanged when the result falls outside the month, except that a fifth
    ''' occurrence falls back to the fourth.
    ''' </summary>
    Private Function GetWeekDay(ByVal iYear As Integer, ByVal iMonth As Integer, ByVal Week As DayOfWeek, ByVal iNumber As Integer, ByRef NextDt As Date) As Boolean

        Dim FirstDt As Date
        Dim n As Long

        '月初日付を取得する
        FirstDt = DateSerial(iYear, iMonth, 1)
        '該当月の該当曜日を取得する
        n = (Week + 8 - (FirstDt.DayOfWeek + 1)) Mod 7 + 1

        '取得した日付を基準とし、該当曜日を日付に加算
        n = n + (iNumber - 1) * 7

        '取得した日付が該当月の範囲外の場合
        If n < 1 Or n > Date.DaysInMonth(iYear, iMonth) Then
            ' The fourth occurrence is at most day 7 + 21 = 28, and every month has at least 28
            ' days, so the recursive call always sets NextDt. For example, in a 30-day month
            ' starting on a Wednesday, the fifth Tuesday is 7 + 28 = 35, which is out of range, so
            ' day 28 is used instead.
            If iNumber = 5 Then
                GetWeekDay(iYear, iMonth, Week, iNumber - 1, NextDt)
                Return True
            Else
                Return False
            End If
        Else
            NextDt = DateSerial(iYear, iMonth, CInt(n))
            Return True
        End If

    End Function

    ''' <summary>
    ''' 注文テーブル作成
    ''' </summary>
    Private Function CreateTyumon() As Boolean

        ' Turns every temp schedule row of the current login and company into an order, one header
        ' and one detail per row. All database writes share one connection and transaction, and
        ' any failure rolls them back together. It returns True when there is nothing to convert
        ' or when every row succeeds.
        Dim ls_dentype As String
        Dim lds_temp As DataSet
        Dim li_SeiriCount As Long   '整理番号

        Dim ls_kibo_jikan As String
        Dim ls_nosi As String
        Dim ls_nosi_flg As String
        Dim dr_temp As DataRow
        Dim ls_reserve_no As Long
        Dim ld_den_toroku_dt As Date
        Dim ls_siharai_cd As String
        Dim ls_print_su_koguti As Short = 0
        Dim ls_irai_id As Long
        Dim ls_seikyu_id As Long
        Dim ls_todoke_id As Long
        Dim ls_koguti_dentype As String

        '依頼ID, 請求書id, 送り先ID取得
        ls_reserve_no = CLng(lbl_dbcd.Text)
        ld_den_toroku_dt = dtp_uketuke.Value.Date
        ls_irai_id = CLng(lbl_irai_id.Text)
        ls_seikyu_id = CLng(lbl_seikyu_id.Text)
        ls_todoke_id = CLng(lbl_todoke_id.Text)

        '支払い方法
        ls_siharai_cd = ListSiharai(cmb_siharai.SelectedIndex)

        '電種取得
        ls_dentype = ListDentype(Me.cmb_dentype.SelectedIndex)

        ' The koguti dentype comes from the document settings for the selected dentype. When one
        ' is set, print_su_koguti becomes 1 on every detail row, and otherwise it stays 0.
        With New Cls_dentype()
            '伝票設定の小口電種を取得
            Dim flg As Boolean = .SearchKeyDenpyo(ls_dentype, ClsGloval.gs_company, Nothing, Nothing)

            If flg = True Then
                ls_koguti_dentype = .Koguti
            Else
                ls_koguti_dentype = Nothing
            End If

            '小口電種の指定が有りの場合
            If BlankCheckValue(ls_koguti_dentype, TypeS.Str).ToString <> "" Then
                ls_print_su_koguti = 1
            End If

            .Dispose()
        End With

        '希望時間帯
        If Me.cmb_kibojikan.SelectedIndex >= 0 Then
            ls_kibo_jikan = ListKibojikan(Me.cmb_kibojikan.SelectedIndex)
        Else
            ls_kibo_jikan = "0"
        End If

        ' Both "no selection" and a stored value of "0" end as Nothing, so the detail carries no
        ' requested time slot in either case.
        If Trim(ls_kibo_jikan) = "0" Then
            ls_kibo_jikan = Nothing
        End If


        'のし
        If rb_nosi_on.Checked = True Then
            ls_nosi_flg = "1"
            ls_nosi = ListNosi(cmb_nosi.SelectedIndex)
        Else
            ls_nosi_flg = "0"
            ls_nosi = Nothing
        End If

        '●一時保存テーブルからデータ取得
        lds_temp = New DataSet

        '連番
        li_SeiriCount = 1

        Dim sqlText As String = ""

        sqlText = "SELECT syohin_id1, syohin_su1, syohin_tanka1, syohin_amount1, syohin_name1, syo_flg1, " & vbCrLf
        sqlText += "syohin_id2, syohin_su2, syohin_tanka2, syohin_amount2, syohin_name2, syo_flg2, " & vbCrLf
        sqlText += "syohin_id3, syohin_su3, syohin_tanka3, syohin_amount3, syohin_name3, syo_flg3, " & vbCrLf
        sqlText += "haitatsu_kibo_dt, soryo, yotei_dt FROM w_yoteisakusei " & vbCrLf
        ' The company code is embedded in the SQL text directly, so single quotes are doubled to
        ' keep the literal intact. Ordering by yotei_dt decides which row gets serial 001.
        sqlText += "WHERE sysuser = SYSTEM_USER and company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        sqlText += "ORDER BY yotei_dt "

        If Not MySqlSelect(sqlText, lds_temp, True) Then
            Return False
        End If

        ' An empty temp table counts as success. No connection or transaction is opened in that
        ' case.
        If lds_temp.Tables(0).Rows.Count <= 0 Then
            Return True    'レコードが無かった
        End If

        Dim lch As Cls_Tyumon
        Dim sqlcn As OleDbConnection
        Dim sqltrn As OleDbTransaction
        Dim seikyu_prn As String

        lch = New Cls_Tyumon
        sqlcn = New OleDbConnection
        If Not MSSSqlConnect(sqlcn, True) Then
            Return False
        End If

        'ＳＱＬサーバーに接続
        Try
            Call sqlcn.Open()
        Catch E As System.Exception
            If sqlcn.State = System.Data.ConnectionState.Open Then sqlcn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Call System.Windows.Forms.MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' Every write below, including the customer lookups, goes through sqltrn. This makes the
        ' whole batch commit or roll back as a unit.
        sqltrn = sqlcn.BeginTransaction

        Try


            '請求書印刷はする？
            seikyu_prn = "1"
            ' seikyu_prn defaults to "1" and may be overridden by the TYUMONSYO/seikyu_print
            ' setting. The value is read once and applied to every order in the batch.
            Call GetIniFile("TYUMONSYO", "seikyu_print", seikyu_prn)

            '（決済処理で使うために、新しいカーソルにする）
            For Each dr_temp In lds_temp.Tables(0).Rows

                Dim lstr_buy As str_buy
                Dim lcs_cust_irai As Cls_customer
                Dim lcs_buydetail As str_buydetail

                '注文ヘッダー作成
                '受け渡し先の取得
                lstr_buy = New str_buy

                lstr_buy.company_cd = ClsGloval.gs_company
                ' The order number is the reservation number followed by a three-digit serial. For
                ' example, reservation 12345 and the second row give "12345002". The "000" format
                ' sets a minimum width, so a 1000th row would give four digits.
                lstr_buy.Denno = ls_reserve_no.ToString & li_SeiriCount.ToString("000")

                lstr_buy.den_toroku_dt = ld_den_toroku_dt.ToString("yyyy/MM/dd")

                lstr_buy.Customer_id = Me.lbl_irai_id.Text
                lcs_cust_irai = New Cls_customer
                If lcs_cust_irai.SearchKeyCustomer(ls_irai_id, ClsGloval.gs_company, sqlcn, sqltrn) = False Then
                    lcs_cust_irai.Dispose()
                    sqltrn.Rollback()
                    If sqlcn.State = System.Data.ConnectionState.Open Then sqlcn.Close()
                    Return False
                End If


                lstr_buy.Customer_name = CStr(BlankCheckValue(lcs_cust_irai.Cname, TypeS.Str))
                lstr_buy.Customer_kana = CStr(BlankCheckValue(lcs_cust_irai.Ckana, TypeS.Str))
                lstr_buy.Customer_zip = CStr(BlankCheckValue(lcs_cust_irai.Czip, TypeS.Str))
                lstr_buy.Customer_add1 = CStr(BlankCheckValue(lcs_cust_irai.Cadd1, TypeS.Str))
                lstr_buy.Customer_add2 = CStr(BlankCheckValue(lcs_cust_irai.Cadd2, TypeS.Str))
                lstr_buy.Customer_add3 = CStr(BlankCheckValue(lcs_cust_irai.Cadd3, TypeS.Str))
                lstr_buy.Customer_tel = CStr(BlankCheckValue(lcs_cust_irai.Ctel, TypeS.Str))
                lstr_buy.Customer_fax = CStr(BlankCheckValue(lcs_cust_irai.Cfax, TypeS.Str))
                lstr_buy.Customer_keitai = CStr(BlankCheckValue(lcs_cust_irai.Ckeitai, TypeS.Str))
                lstr_buy.Customer_email = CStr(BlankCheckValue(lcs_cust_irai.Cemail, TypeS.Str))
                lstr_buy.Customer_nyukin = CStr(BlankCheckValue(lcs_cust_irai.Cnyukin, TypeS.Str))
                lstr_buy.Customer_hurikomi = CStr(BlankCheckValue(lcs_cust_irai.Churikomi, TypeS.Str))
                lstr_buy.Customer_tyukai = CStr(BlankCheckValue(lcs_cust_irai.Ctyukai, TypeS.Str))
                lstr_buy.Customer_tel2 = CStr(BlankCheckValue(lcs_cust_irai.Ctel2, TypeS.Str))

                lstr_buy.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                lstr_buy.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

                ' A customer whose payment code is "001" gets status "1", and every other code
                ' gets "2".
                If lcs_cust_irai.Cnyukin = "001" Then
                    lstr_buy.Nyukin_Status = "1"
                Else
                    lstr_buy.Nyukin_Status = "2"
                End If

                lstr_buy.Customer_name2 = CStr(BlankCheckValue(lcs_cust_irai.Cname2, TypeS.Str))
                lstr_buy.seikyu_cd = ls_seikyu_id.ToString
                lstr_buy.keisyo = CStr(BlankCheckValue(lcs_cust_irai.Ckeisyo, TypeS.Str))
                lstr_buy.biko = CStr(BlankCheckValue(txb_memo.Text, TypeS.Str))

                lstr_buy.seikyu_taisyo_flg = seikyu_prn
                lstr_buy.seikyu_print_flg = "0"

                ' When invoice printing is switched off, the order is marked as paid at once, with
                ' today's date and the global payment code.
                If seikyu_prn = "0" Then
                    lstr_buy.nyukin_kakutei_flg = "1"
                    lstr_buy.snyukindt = Date.Today.ToString("yyyy/MM/dd")
                    lstr_buy.nyukin_cd = ClsGloval.gs_nyukin
                Else
                    lstr_buy.nyukin_kakutei_flg = "0"
                    lstr_buy.nyukin_cd = Nothing
                End If

                lstr_buy.tyui_flg = "0"

                Dim lstr_buy_add As New str_buy_add
                lstr_buy_add.reserve_no = ls_reserve_no.ToString
                lstr_buy_add.kanri_no = li_SeiriCount.ToString

                If rb_spot.Checked = True Then
                    lstr_buy_add.color_number = is_color_spot
                Else
                    lstr_buy_add.color_number = is_color
                End If

                lcs_cust_irai.Dispose()

                '注文ヘッダー作成と決済処理
                If lch.CreateTyumonHeader(lstr_buy, sqlcn, sqltrn, lstr_buy_add) = False Then
                    sqltrn.Rollback()
                    If sqlcn.State = System.Data.ConnectionState.Open Then sqlcn.Close()
                    Return False

                End If

                '請求金額決定.
                Dim seikyu_gaku As Long
                ' The billed amount is the three line amounts plus shipping. Each term sits in its
                ' own Try, so a null or non-numeric column adds nothing instead of aborting the
                ' row. For example, 3000 + (null) + 1500 + 800 = 5300.
                seikyu_gaku = 0

                Try
                    seikyu_gaku = seikyu_gaku + Convert.ToInt64(dr_temp("syohin_amount1"))
                Catch ex As Exception
                End Try

                Try
                    seikyu_gaku = seikyu_gaku + Convert.ToInt64(dr_temp("syohin_amount2"))
                Catch ex As Exception
                End Try

                Try
                    seikyu_gaku = seikyu_gaku + Convert.ToInt64(dr_temp("syohin_amount3"))
                Catch ex As Exception
                End Try

                Try
                    seikyu_gaku = seikyu_gaku + Convert.ToInt64(dr_temp("soryo"))
                Catch ex As Exception
                End Try

                '請求額更新
                If lch.seikyu_update(lstr_buy, seikyu_gaku, sqlcn, sqltrn) = False Then
                    lch.Dispose()
                    Return False
                End If

                '●注文明細テーブルにＤＢ保存
                lcs_buydetail = New str_buydetail

                lcs_cust_irai = New Cls_customer
                If lcs_cust_irai.SearchKeyCustomer(ls_todoke_id, ClsGloval.gs_company, sqlcn, sqltrn) = False Then
                    lcs_cust_irai.Dispose()
                    sqltrn.Rollback()
                    If sqlcn.State = System.Data.ConnectionState.Open Then sqlcn.Close()
                    Return False
                End If

                ' The detail reuses the header's order number and registration date, which is how
                ' the two records are linked. row_no is fixed at "1" because each temp row becomes
                ' exactly one detail line.
                lcs_buydetail.Denno = ls_reserve_no.ToString & li_SeiriCount.ToString("000")
                lcs_buydetail.den_toroku_dt = ld_den_toroku_dt.ToString("yyyy/MM/dd")
                lcs_buydetail.row_no = "1"
                lcs_buydetail.Customer_id = ls_todoke_id.ToString
                lcs_buydetail.Customer_name = CStr(BlankCheckValue(lcs_cust_irai.Cname, TypeS.Str))
                lcs_buydetail.Customer_kana = CStr(BlankCheckValue(lcs_cust_irai.Ckana, TypeS.Str))
                lcs_buydetail.Customer_zip = CStr(BlankCheckValue(lcs_cust_irai.Czip, TypeS.Str))
                lcs_buydetail.Customer_add1 = CStr(BlankCheckValue(lcs_cust_irai.Cadd1, TypeS.Str))
                lcs_buydetail.Customer_add2 = CStr(BlankCheckValue(lcs_cust_irai.Cadd2, TypeS.Str))
                lcs_buydetail.Customer_add3 = CStr(BlankCheckValue(lcs_cust_irai.Cadd3, TypeS.Str))
                lcs_buydetail.Customer_tel = CStr(BlankCheckValue(lcs_cust_irai.Ctel, TypeS.Str))
                lcs_buydetail.Customer_fax = CStr(BlankCheckValue(lcs_cust_irai.Cfax, TypeS.Str))
                lcs_buydetail.Customer_keitai = CStr(BlankCheckValue(lcs_cust_irai.Ckeitai, TypeS.Str))
                lcs_buydetail.Customer_email = CStr(BlankCheckValue(lcs_cust_irai.Cemail, TypeS.Str))

                lcs_buydetail.Customer_tel2 = CStr(BlankCheckValue(lcs_cust_irai.Ctel2, TypeS.Str))
                lcs_buydetail.keisyo = CStr(BlankCheckValue(lcs_cust_irai.Ckeisyo, TypeS.Str))

                lcs_buydetail.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                lcs_buydetail.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                lcs_buydetail.Customer_name2 = CStr(BlankCheckValue(lcs_cust_irai.Cname2, TypeS.Str))

                lcs_buydetail.syohin_id1 = dr_temp("syohin_id1").ToString
                lcs_buydetail.Syohin_su1 = dr_temp("syohin_su1").ToString
                lcs_buydetail.Syohin_tanka1 = dr_temp("syohin_tanka1").ToString
                lcs_buydetail.Syohin_amount1 = dr_temp("syohin_amount1").ToString
                lcs_buydetail.dentype = ls_dentype

                lcs_buydetail.Soryo = dr_temp("soryo").ToString
                lcs_buydetail.kibo_jikan = ls_kibo_jikan

                lcs_buydetail.syohin_id2 = dr_temp("syohin_id2").ToString
                lcs_buydetail.Syohin_su2 = dr_temp("syohin_su2").ToString
                lcs_buydetail.Syohin_tanka2 = dr_temp("syohin_tanka2").ToString
                lcs_buydetail.Syohin_amount2 = dr_temp("syohin_amount2").ToString
                lcs_buydetail.nosi = ls_nosi
                lcs_buydetail.nosiprn = ls_nosi_flg
                ' This replaces the BlankCheckValue-converted keisyo set a few lines above with
                ' the raw property value.
                lcs_buydetail.keisyo = lcs_cust_irai.Ckeisyo

                lcs_buydetail.company_cd = ClsGloval.gs_company

                ' DataRow.ToString turns a database null into an empty string, and in Visual Basic
                ' an empty string compares equal to Nothing. A null delivery date therefore ends
                ' up as Nothing.
                If dr_temp("haitatsu_kibo_dt").ToString = Nothing Then
                    lcs_buydetail.haitatsu_kibo_dt = Nothing
                Else
                    lcs_buydetail.haitatsu_kibo_dt = dr_temp("haitatsu_kibo_dt").ToString
                End If

                lcs_buydetail.syohin_id3 = dr_temp("syohin_id3").ToString
                lcs_buydetail.Syohin_su3 = dr_temp("syohin_su3").ToString
                lcs_buydetail.Syohin_tanka3 = dr_temp("syohin_tanka3").ToString
                lcs_buydetail.Syohin_amount3 = dr_temp("syohin_amount3").ToString

                lcs_buydetail.syohin_name1 = dr_temp("syohin_name1").ToString
                lcs_buydetail.syohin_name2 = dr_temp("syohin_name2").ToString
                lcs_buydetail.syohin_name3 = dr_temp("syohin_name3").ToString

                lcs_buydetail.syo_flg1 = dr_temp("syo_flg1").ToString
                lcs_buydetail.syo_flg2 = dr_temp("syo_flg2").ToString
                lcs_buydetail.syo_flg3 = dr_temp("syo_flg3").ToString

                lcs_buydetail.KogutiDentype = ls_koguti_dentype
                lcs_buydetail.print_su_koguti = ls_print_su_koguti.ToString


                Dim lcdetail_add As New str_buydetail_add
                lcdetail_add.reserve_no = ls_reserve_no.ToString
                lcdetail_add.kanri_no = li_SeiriCount.ToString

                ' The scheduled date follows the same null-to-Nothing rule as haitatsu_kibo_dt
                ' above.
                If dr_temp("yotei_dt").ToString = Nothing Then
                    lcdetail_add.yotei_dt = Nothing
                Else
                    lcdetail_add.yotei_dt = dr_temp("yotei_dt").ToString
                End If

                lcs_cust_irai.Dispose()

                If lch.CreateTyumonDetail(lstr_buy, lcs_buydetail, sqlcn, sqltrn, lcdetail_add) = False Then
                    sqltrn.Rollback()
                    If sqlcn.State = System.Data.ConnectionState.Open Then sqlcn.Close()
                    Return False

                End If

                ' The serial advances only after both the header and the detail have been written
                ' for this row.
                li_SeiriCount = li_SeiriCount + 1

            Next
            '（決済処理ここまで）
            sqltrn.Commit()

        Catch ex As Exception
            ' Any unexpected exception undoes every order written so far in this batch. The
            ' Finally block then closes the connection on both the success path and the failure
            ' path.
            sqltrn.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If sqlcn.State = System.Data.ConnectionState.Open Then sqlcn.Close()
        End Try
        sqlcn.Dispose()

        Return True

    End Function


    ''' <summary>
    ''' Both create buttons run the same CreateSyukkasiji routine and pass no argument that says
    ''' which button was pressed.
    ''' </summary>
    Private Sub b_create_yotei_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_create_yotei_s.Click
        Call CreateSyukkasiji()
    End Sub

    Private Sub b_create_yotei_p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_create_yotei_p.Click
        Call CreateSyukkasiji()
    End Sub

End Class
