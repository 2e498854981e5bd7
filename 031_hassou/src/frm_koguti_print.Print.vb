' Prints order lines checked in the fps_list grid and prepares per-carrier slip records. ue_print
' asks for print conditions, then handles each checked row in turn: it looks up the order and its
' detail line, builds the destination, requester and up to three product blocks, and passes them
' to print.mod_den.f_get_print_exe for the normal slip, the small-parcel slip, or both. Once every
' row is done, it starts KogutiPrint.StartModule for type "108". ue_update marks a slip as printed
' in Buy_Detail and may set its shipping date from global settings. ue_print_export picks a
' carrier routine by slip type, and perikan formats one 25-slot record and appends it to
' perikancnt, a list that ue_print clears at the start of each run.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frm_koguti_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


#Region "印刷"
    ''' <summary>
    ''' Returns True when the dialog is cancelled and when printing completes. Returns False when
    ''' the PrintKoguti delete, an order lookup or a print call fails, or when no row is checked. A
    ''' failure inside the loop returns at once, so rows already passed to f_get_print_exe stay
    ''' issued and StartModule is never started.
    ''' </summary>
    Private Function ue_print() As Boolean
        Dim joken As New cls.Cls_PrintJoken
        Dim frm_p As New PremiumCmnForm.frm_PrintJoken
        frm_p.joken = joken
        frm_p.ibl_koguti = True
        frm_p.ShowDialog()
        ' ib_rt False means the dialog was closed without confirming; returning True treats that
        ' as a normal end rather than an error.
        If frm_p.ib_rt = False Then
            frm_p.Dispose()
            Return True
        End If
        ' The conditions are read back from the dialog's joken after it closes, so the local
        ' reference is reassigned before the dialog is disposed.
        joken = frm_p.joken
        frm_p.Dispose()


        Dim i As Integer

        ' The three carrier lists are emptied so records from an earlier run don't carry over into
        ' this one.
        sollateccnt.Clear()
        perikancnt.Clear()
        sagawacnt.Clear()

        Dim SQL As String = ""
        ' SYSTEM_USER limits the delete to the current SQL Server login, so pending PrintKoguti
        ' rows of other logins are kept. A failed delete stops the run before anything prints.
        SQL = "DELETE FROM PrintKoguti Where Username = SYSTEM_USER;"
        If cmn.modMSSSql.MySqlDelete(SQL, True) = False Then Return False

        Dim flg_koguti As Boolean = False
        Dim flg_print As Boolean = False
        Dim st_mod As KogutiPrint.StartModule

        'チェック行数分繰り返し
        For i = 0 To fps_list.RowCount - 1
            ' Column 0 holds the check box; columns 19, 20 and 21 carry the slip number,
            ' registration date and row number that identify one detail line.
            If Convert.ToBoolean(fps_list.Cells(i, 0).Value) = True Then
                flg_print = True

                Dim str_p1 As New print.str_print
                Dim str_p2 As New print.str_print

                Dim denno As Int64 = Convert.ToInt64(fps_list.Cells(i, 19).Value)
                Dim den_toroku_dt As DateTime = Convert.ToDateTime(fps_list.Cells(i, 20).Value)
                Dim row_no As Int64 = Convert.ToInt64(fps_list.Cells(i, 21).Value)


                Dim cls_buy As New cls.Cls_Tyumon
                Dim str_detail As New cls.str_buydetail
                Dim str_buydata As New cls.str_buy

                str_detail.Denno = denno.ToString
                ' Only the date part of the registration date is kept, as a yyyy/MM/dd string.
                str_detail.den_toroku_dt = den_toroku_dt.Date.ToString("yyyy/MM/dd")
                str_detail.company_cd = ClsGloval.gs_company
                str_detail.row_no = row_no.ToString

                ' On a failed lookup the whole run stops with False. The customer, product and
                ' quantity fields read below come from str_buydata and str_detail after this call.
                If cls_buy.SearchKeyTyumonPrint(str_buydata, str_detail) = False Then
                    MessageBox.Show("注文書の検索に失敗しました。")
                    cls_buy.Dispose()
                    Return False
                End If
                cls_buy.Dispose()

                ' KobetuAll "-1" keeps each detail's own small-parcel slip type. Any other value
                ' forces that type onto every checked row for the small-parcel step.
                If joken.KobetuAll = "-1" Then                   '全件を選択している場合
                    '処理なし
                Else
                    str_detail.KogutiDentype = joken.KobetuAll
                End If

                Dim str_syohin As print.str_syohin_print
                Dim cls_syo As cls.Cls_syohin

                Select Case str_detail.KogutiDentype
                    Case "108"
                        If flg_koguti = False Then
                            flg_koguti = True
                        End If
                End Select

                '届け先
                str_p1.address1 = str_detail.Customer_add1 & str_detail.Customer_add2
                ' str_p1 is the destination, taken from the detail line's customer. address1 joins
                ' the first two address fields and address2 holds the third. The customer id
                ' appears only when CustNoPrint is on.
                str_p1.address2 = str_detail.Customer_add3
                str_p1.fax = str_detail.Customer_fax
                If joken.CustNoPrint Then
                    str_p1.id = str_detail.Customer_id
                Else
                    str_p1.id = ""
                End If
                str_p1.kana = str_detail.Customer_kana
                str_p1.name1 = str_detail.Customer_name
                str_p1.tel = str_detail.Customer_tel
                str_p1.yagou = str_detail.Customer_name2
                str_p1.zip = str_detail.Customer_zip

                '依頼主
                str_p2.address1 = str_buydata.Customer_add1 & str_buydata.Customer_add2
                ' str_p2 is the requester, filled the same way from the order header's customer.
                str_p2.address2 = str_buydata.Customer_add3
                str_p2.fax = str_buydata.Customer_fax
                If joken.CustNoPrint Then
                    str_p2.id = str_buydata.Customer_id
                Else
                    str_p2.id = ""
                End If
                str_p2.kana = str_buydata.Customer_kana
                str_p2.name1 = str_buydata.Customer_name
                str_p2.tel = str_buydata.Customer_tel
                str_p2.yagou = str_buydata.Customer_name2
                str_p2.zip = str_buydata.Customer_zip

                Dim cls_com As cls.Cls_company
                ' When the header customer and the detail customer are the same, the requester
                ' block is replaced. Under TakuhaiPrint it gets the own company's name,
                ' representative and address; under NonPrint it is blanked. Any other setting, or
                ' two different customers, keeps the header customer.
                If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
                    If str_buydata.Customer_id = str_detail.Customer_id Then
                        cls_com = New cls.Cls_company
                        cls_com.SearchKey(ClsGloval.gs_company)
                        str_p2.address1 = cls_com.company_add1
                        str_p2.address2 = cls_com.company_add2
                        str_p2.fax = cls_com.company_fax
                        str_p2.id = ""
                        str_p2.kana = ""
                        str_p2.name1 = cls_com.daihyo_name
                        str_p2.tel = cls_com.company_tel
                        str_p2.yagou = cls_com.company_name
                        str_p2.zip = cls_com.company_zip
                        cls_com.Dispose()
                    End If
                ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
                    If str_buydata.Customer_id = str_detail.Customer_id Then
                        str_p2.address1 = ""
                        str_p2.address2 = ""
                        str_p2.fax = ""
                        str_p2.id = ""
                        str_p2.kana = ""
                        str_p2.name1 = ""
                        str_p2.tel = ""
                        str_p2.yagou = ""
                        str_p2.zip = ""
                    End If
                End If

                '商品1
                str_syohin = New print.str_syohin_print
                cls_syo = New cls.Cls_syohin
                ' A product block is printed only when its master has print_flg 1; otherwise all
                ' its fields stay empty and the slip shows no line. A non-empty okuri_print
                ' replaces the order's product name on the slip.
                cls_syo.SearchKeySyohin(str_detail.syohin_id1, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
                If cls_syo.print_flg = 1D Then
                    If cls_syo.okuri_print = "" Then
                        str_syohin.hinmei = str_detail.syohin_name1
                    Else
                        str_syohin.hinmei = cls_syo.okuri_print
                    End If
                    str_syohin.syocd = str_detail.syohin_id1
                    str_syohin.suryo = str_detail.Syohin_su1
                    str_syohin.tanka = str_detail.Syohin_tanka1
                    str_syohin.amount1 = str_detail.Syohin_amount1
                Else
                    str_syohin.hinmei = ""
                    str_syohin.syocd = ""
                    str_syohin.suryo = ""
                    str_syohin.tanka = ""
                    str_syohin.amount1 = ""
                End If
                cls_syo.Dispose()

                '商品2
                cls_syo = New cls.Cls_syohin
                ' The second product follows the same print_flg and okuri_print rules as the
                ' first.
                cls_syo.SearchKeySyohin(str_detail.syohin_id2, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
                If cls_syo.print_flg = 1D Then
                    str_syohin.syocd2 = str_detail.syohin_id2
                    If cls_syo.okuri_print = "" Then
                        str_syohin.hinmei2 = str_detail.syohin_name2
                    Else
                        str_syohin.hinmei2 = cls_syo.okuri_print
                    End If
                    str_syohin.suryo2 = str_detail.Syohin_su2
                    str_syohin.tanka2 = str_detail.Syohin_tanka2
                    str_syohin.amount2 = str_detail.Syohin_amount2
                Else
                    str_syohin.syocd2 = ""
                    str_syohin.hinmei2 = ""
                    str_syohin.suryo2 = ""
                    str_syohin.tanka2 = ""
                    str_syohin.amount2 = ""
                End If
                cls_syo.Dispose()

                '商品3
                cls_syo = New cls.Cls_syohin
                ' The third product follows the same rules again.
                cls_syo.SearchKeySyohin(str_detail.syohin_id3, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
                If cls_syo.print_flg = 1D Then
                    str_syohin.syocd3 = str_detail.syohin_id3
                    If cls_syo.okuri_print = "" Then
                        str_syohin.hinmei3 = str_detail.syohin_name3
                    Else
                        str_syohin.hinmei3 = cls_syo.okuri_print
                    End If
                    str_syohin.suryo3 = str_detail.Syohin_su3
                    str_syohin.tanka3 = str_detail.Syohin_tanka3
                    str_syohin.amount3 = str_detail.Syohin_amount3
                Else
                    str_syohin.syocd3 = ""
                    str_syohin.hinmei3 = ""
                    str_syohin.suryo3 = ""
                    str_syohin.tanka3 = ""
                    str_syohin.amount3 = ""
                End If
                cls_syo.Dispose()

                '受付日
                If joken.UketukeNonPrint Then
                    ' The reception date is blank when UketukeNonPrint is on, and uses the
                    ' dialog's year, month and day when UketukeSitei is on. Otherwise it is the
                    ' detail's registration date split into zero-padded strings, so day 5 becomes
                    ' "05".
                    str_syohin.ukeyy = ""
                    str_syohin.ukemm = ""
                    str_syohin.ukedd = ""
                ElseIf joken.UketukeSitei Then
                    str_syohin.ukeyy = joken.UketukeYear
                    str_syohin.ukemm = joken.UketukeMonth
                    str_syohin.ukedd = joken.UketukeDay
                Else
                    str_syohin.ukeyy = Convert.ToDateTime(str_detail.den_toroku_dt).Year.ToString("0000")
                    str_syohin.ukemm = Convert.ToDateTime(str_detail.den_toroku_dt).Month.ToString("00")
                    str_syohin.ukedd = Convert.ToDateTime(str_detail.den_toroku_dt).Day.ToString("00")
                End If

                ' juryo, kikaku, lcd and rcd are always blank on this path.
                str_syohin.juryo = ""
                str_syohin.kikaku = ""
                str_syohin.lcd = ""
                If joken.TekiyoPrint Then
                    ' The memo slot carries tekiyo_cd only when TekiyoPrint is on.
                    str_syohin.memo = str_detail.tekiyo_cd
                Else
                    str_syohin.memo = ""
                End If
                str_syohin.rcd = ""
                str_syohin.kiboyotei_time = str_detail.kibo_jikan
                If joken.SoryoNonPrint Then
                    str_syohin.soryo = ""
                Else
                    str_syohin.soryo = str_detail.Soryo
                End If
                If joken.DennoNonPrint Then
                    str_syohin.denban = ""
                Else
                    ' The slip number prints as denno-sort_no, so slip 123 with sort_no 2 gives
                    ' "123-2".
                    str_syohin.denban = str_detail.Denno & "-" & str_detail.sort_no
                End If
                If joken.NoshiPrint Then
                    str_syohin.nosi = str_detail.noshi_name
                Else
                    str_syohin.nosi = ""
                End If
                If joken.HaitatuNonPrint Then
                    '処理なし
                Else
                    ' hasoubi keeps its default when delivery printing is off or no requested date
                    ' is stored.
                    If str_detail.haitatsu_kibo_dt Is Nothing OrElse str_detail.haitatsu_kibo_dt = "" Then
                        '処理なし
                    Else
                        str_syohin.hasoubi = Convert.ToDateTime(str_detail.haitatsu_kibo_dt)
                    End If
                End If

                '発送日
                If ClsGloval.gs_autohasou Then
                    ' With gs_autohasou, the shipping date is today plus gl_relativeday days.
                    str_syohin.hasoudt = DateTime.Today.AddDays(ClsGloval.gl_relativeday)
                End If
                If ClsGloval.gs_autohasou_uke Then
                    If joken.UketukeSitei Then
                        Try
                            ' With gs_autohasou_uke and a specified reception date, the shipping
                            ' date is overwritten by that date plus the same offset. If the parts
                            ' don't form a valid date, the exception is swallowed and the earlier
                            ' value stays.
                            str_syohin.hasoudt = DateTime.Parse(str_syohin.ukeyy & "/" & str_syohin.ukemm & "/" & str_syohin.ukedd).AddDays(ClsGloval.gl_relativeday)
                        Catch ex As Exception

                        End Try
                    End If
                End If

                ' OkuriOnly issues just the normal slip with print_su copies. KogutiOnly issues
                ' just the small-parcel slip. OkuriKogutiBoth issues the normal slip first, then
                ' the small-parcel slip.
                Select Case joken.KogutiPrint
                    Case cls.Cls_PrintJoken.Koguti.OkuriOnly
                        Dim rt1 As String = ""
                        rt1 = print.mod_den.f_get_print_exe(str_detail.dentype, str_p1, str_p2, str_syohin, Convert.ToDecimal(str_detail.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                        If rt1 <> "ok" Then
                            MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & rt1)
                            Return False
                        End If
                    Case cls.Cls_PrintJoken.Koguti.KogutiOnly
                        If str_detail.KogutiDentype <> "" Then
                            ' The small-parcel slip shows the sum of both counts as its quantity,
                            ' while only print_su_koguti is passed as the copy count. For example,
                            ' print_su_koguti "2" and print_su "1" show "3". An empty
                            ' KogutiDentype skips this slip without error.
                            str_syohin.suryo = (Convert.ToInt64(str_detail.print_su_koguti) + Convert.ToInt64(str_detail.print_su)).ToString
                            Dim rt2 As String = ""
                            rt2 = print.mod_den.f_get_print_exe(str_detail.KogutiDentype, str_p1, str_p2, str_syohin, Convert.ToDecimal(str_detail.print_su_koguti), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                            If rt2 <> "ok" Then
                                MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & rt2)
                                Return False
                            End If
                        End If
                    Case cls.Cls_PrintJoken.Koguti.OkuriKogutiBoth
                        Dim rt3 As String = ""
                        rt3 = print.mod_den.f_get_print_exe(str_detail.dentype, str_p1, str_p2, str_syohin, Convert.ToDecimal(str_detail.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                        If rt3 <> "ok" Then
                            MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & rt3)
                            Return False
                        End If
                        ' In the both mode the normal slip has already been issued with the
                        ' unchanged quantity; suryo is overwritten only for the small-parcel call.
                        If str_detail.KogutiDentype <> "" Then
                            rt3 = ""
                            str_syohin.suryo = (Convert.ToInt64(str_detail.print_su_koguti) + Convert.ToInt64(str_detail.print_su)).ToString
                            rt3 = print.mod_den.f_get_print_exe(str_detail.KogutiDentype, str_p1, str_p2, str_syohin, Convert.ToDecimal(str_detail.print_su_koguti), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                            If rt3 <> "ok" Then
                                MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & rt3)
                                Return False
                            End If
                        End If
                End Select


            End If
        Next

        ' flg_print is set by any checked row, so this fires only when nothing was checked. The
        ' PrintKoguti delete has already run by this point.
        If flg_print = False Then
            MessageBox.Show("印刷の対象となるデータはありません。")
            Return False
        End If

        ' The print module is started once for the whole run, with type "108" and the global
        ' settings object, after every row has been passed to f_get_print_exe.
        st_mod = New KogutiPrint.StartModule
        st_mod.start("108", ClsGloval)
        st_mod.Dispose()
        Return True

    End Function
#End Region


#Region "印刷発行テーブル更新"
    ''' <summary>
    ''' Sets print_flg, print_dt and hasou_kaisu "1" on every Buy_Detail row that matches the slip
    ''' number, registration date and company code; row_no is not part of the filter. Returns False
    ''' only when the update statement fails.
    ''' </summary>
    Private Function ue_update(buydetail As cls.str_buydetail, j As cls.Cls_PrintJoken) As Boolean


        Dim str_sql As String = ""

        '印刷発行テーブル更新
        If ClsGloval.gs_autohasou = True Then  '発送自動算出が有効の場合
            ' The gs_autohasou_uke block below assigns hasou_dt on every path except a failed date
            ' parse. The today-based value set here therefore survives only when that parse
            ' throws.
            buydetail.hasou_dt = DateTime.Today.AddDays(ClsGloval.gl_relativeday).ToString("yyyy/MM/dd")
        Else   '無効の場合
            buydetail.hasou_dt = Nothing
        End If

        If ClsGloval.gs_autohasou_uke = True Then       '受付日起点で計算
            If j.UketukeSitei = True Then       'さらに受付日指定がある場合
                Try
                    Dim dtlukedt As DateTime = DateTime.Parse(j.UketukeYear & "/" & j.UketukeMonth & "/" & j.UketukeDay)
                    ' With an offset of 3, the shipping date falls three days after the specified
                    ' reception date. An impossible date such as month "13" leaves hasou_dt as it
                    ' was.
                    buydetail.hasou_dt = dtlukedt.AddDays(ClsGloval.gl_relativeday)
                Catch ex As Exception

                End Try
            Else
                buydetail.hasou_dt = Nothing    '発送日算出は発行日起点で算出無効された場合
            End If
        Else
            buydetail.hasou_dt = Nothing    '発送日算出は発行日起点で算出無効された場合
        End If

        buydetail.hasou_kaisu = "1"
        buydetail.print_flg = "1"
        buydetail.print_dt = DateTime.Today.Date.ToString("yyyy/MM/dd")

        str_sql = "UPDATE Buy_Detail Set "
        ' When hasou_dt is Nothing it is left out of the SET list, so the column keeps its stored
        ' value instead of being cleared.
        If buydetail.hasou_dt Is Nothing Then
            'ｽﾙ
        Else
            ' Each value is embedded as a quoted literal, with any single quote doubled.
            str_sql = str_sql & " hasou_dt = '" & Replace(buydetail.hasou_dt, "'", "''") & "' ,"
        End If
        str_sql = str_sql & " hasou_kaisu = '1', "
        str_sql = str_sql & " print_flg = '1', "
        str_sql = str_sql & " print_dt = '" & Replace(buydetail.print_dt, "'", "''") & "' "
        ' The WHERE clause uses the same three keys that ue_print puts into str_detail before its
        ' lookup.
        str_sql = str_sql & " Where denno = '" & Replace(buydetail.Denno, "'", "''") & "' and den_toroku_dt = '" & Replace(buydetail.den_toroku_dt, "'", "''") & "' and company_cd = '" & Replace(buydetail.company_cd, "'", "''") & "' "
        '印刷種別に関係なく実行
        If cmn.modMSSSql.MySqlUpdate(str_sql, True) = False Then
            Return False
        End If

        Return True

    End Function
#End Region

#Region "エクスポート"
    Private Sub ue_export()
    End Sub
#End Region


#Region "専用印刷"
    ''' <summary>
    ''' The carrier is chosen from dentype: 801 goes to perikan, 802 to sollatec, and both 803 and
    ''' 804 go to sagawa. Any other type adds nothing.
    ''' </summary>
    Private Sub ue_print_export(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)

        Dim seq_counter As Long = 1     'シーケンシャルナンバー対応

        Dim kubun As String = ""
        Dim hikiate As String = ""
        Dim kouryu As String = ""


        ' The carrier is chosen only from dentype; the condition object j is passed through
        ' unchanged.
        Select Case buydetail.dentype
            Case "801"  'ペリカン便
                perikan(buy, buydetail, j)
            Case "802"      'クロネコ
                sollatec(buy, buydetail, j)
            Case "803"
                sagawa(buy, buydetail, j)
            Case "804"
                sagawa(buy, buydetail, j)
        End Select
        Exit Sub

    End Sub
#End Region


#Region "ペリカン便"
    ''' <summary>
    ''' Builds one record for the perikan list from the order header, the detail line and the own
    ''' company's data. Slot 0 is never assigned, and slots 5, 11, 22 and 24 are always blank. If
    ''' the company record isn't found, the method exits without adding a record.
    ''' </summary>
    Private Sub perikan(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal j As cls.Cls_PrintJoken)

        Dim flgCool As String = ""
        Dim flgDenty As String = ""
        Dim kyoninName As String = ""
        Dim add1 As String = ""
        Dim add2 As String = ""
        Dim tel As String = ""
        Dim fax As String = ""
        Dim furigana As String = ""
        Dim kouzaNo As String = ""
        Dim zip As String = ""
        Dim daihyoName As String = ""

        Dim rtn() As String = Array.CreateInstance(GetType(String), 25)

        Dim cls_com As New cls.Cls_company
        If cls_com.SearchKey(ClsGloval.gs_company) = False Then
            cls_com.Dispose()
            Exit Sub
        End If
        kyoninName = cls_com.company_name
        zip = cls_com.company_zip
        add1 = cls_com.company_add1
        add2 = cls_com.company_add2
        tel = cls_com.company_tel
        fax = cls_com.company_fax
        furigana = cls_com.company_bankaccount_name
        kouzaNo = cls_com.company_bankaccount_no
        daihyoName = cls_com.daihyo_name
        cls_com.Dispose()

        ' The slip type and cool flag are read from the "outside" section of the ini file and
        ' copied unchanged into slots 20 and 21. Slip type "3" also turns on the amount total in
        ' slot 23.
        Call cmn.cmnModule.GetIniFile("outside", "pelican_dentyp", flgDenty)
        Call cmn.cmnModule.GetIniFile("outside", "pelican_cool", flgCool)

        '送り先
        rtn(1) = buydetail.Customer_name.Replace(" ", "　")
        ' Half-width spaces in names become full-width, and names are cut to 20 characters.
        ' Addresses are cut to 82 characters and phone numbers to 13.
        If rtn(1).Length > 20 Then
            rtn(1) = rtn(1).Substring(0, 20)
        End If
        rtn(2) = buydetail.Customer_name2.Replace(" ", "　")
        If rtn(2).Length > 20 Then
            rtn(2) = rtn(2).Substring(0, 20)
        End If
        ' The postal code is padded to seven characters and hyphenated after the third, so
        ' "1234567" becomes "123-4567" and "123" becomes "123-" followed by four spaces.
        rtn(3) = buydetail.Customer_zip.PadRight(7, " ").Insert(3, "-")
        rtn(4) = buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3
        If rtn(4).Length > 82 Then
            rtn(4) = rtn(4).Substring(0, 82)
        End If
        rtn(5) = ""
        rtn(6) = buydetail.Customer_tel
        If rtn(6).Length > 13 Then
            rtn(6) = rtn(6).Substring(0, 13)
        End If

        '差出人
        If buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            '追加　2019.01.09
            rtn(7) = kyoninName.Replace(" ", "　")
            ' For a self-shipment under TakuhaiPrint, the sender is the own company's name, zip,
            ' address and phone. In this branch the company name is not cut to 20 characters.
            rtn(8) = ""
            rtn(9) = zip.PadRight(7, " ").Insert(3, "-")
            rtn(10) = add1 & add2
            If rtn(10).Length > 82 Then
                rtn(10) = rtn(10).Substring(0, 82)
            End If
            rtn(11) = ""
            rtn(12) = tel
            If rtn(12).Length > 13 Then
                rtn(12) = rtn(12).Substring(0, 13)
            End If
        ElseIf buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
            ' A self-shipment under NonPrint blanks the whole sender. Every other combination uses
            ' the header customer, truncated like the destination.
            rtn(7) = ""
            rtn(8) = ""
            rtn(9) = ""
            rtn(10) = ""
            rtn(10) = ""
            rtn(11) = ""
            rtn(12) = ""
            rtn(12) = ""
        Else
            rtn(7) = buy.Customer_name.Replace(" ", "　")
            If rtn(7).Length > 20 Then
                rtn(7) = rtn(7).Substring(0, 20)
            End If
            rtn(8) = buy.Customer_name2.Replace(" ", "　")
            If rtn(8).Length > 20 Then
                rtn(8) = rtn(8).Substring(0, 20)
            End If
            rtn(9) = buy.Customer_zip.PadRight(7, " ").Insert(3, "-")
            rtn(10) = buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3
            If rtn(10).Length > 82 Then
                rtn(10) = rtn(10).Substring(0, 82)
            End If
            rtn(11) = ""
            rtn(12) = buy.Customer_tel
            If rtn(12).Length > 13 Then
                rtn(12) = rtn(12).Substring(0, 13)
            End If
        End If

        ' Slot 13 joins the last character of the company code, the registration date as yyMMdd,
        ' the slip number zero-padded to six digits and the row number to two. A code ending in
        ' "1", slip 123 and row 5 give "1", six date digits, "000123" and "05", 15 characters in
        ' all. PadLeft never truncates, so longer numbers make the key longer.
        rtn(13) = ClsGloval.gs_company.Substring(ClsGloval.gs_company.Length - 1) & Convert.ToDateTime(buy.den_toroku_dt).ToString("yyMMdd") & buy.Denno.PadLeft(6, "0"c) & buydetail.row_no.PadLeft(2, "0"c)
        rtn(14) = buydetail.syohin_name1
        If rtn(14).Length > 20 Then
            rtn(14) = rtn(14).Substring(0, 20)
        End If
        rtn(15) = buydetail.syohin_name2
        If rtn(15).Length > 20 Then
            rtn(15) = rtn(15).Substring(0, 20)
        End If
        rtn(16) = buydetail.syohin_name3
        If rtn(16).Length > 20 Then
            rtn(16) = rtn(16).Substring(0, 20)
        End If
        ' tekiyo_cd is cut to 15 characters.
        rtn(17) = buydetail.tekiyo_cd
        If rtn(17).Length > 15 Then
            rtn(17) = rtn(17).Substring(0, 15)
        End If
        If buydetail.haitatsu_kibo_dt Is Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then
            rtn(18) = ""
        Else
            ' The requested delivery date is written as yyyyMMdd, or left blank when none is
            ' stored.
            rtn(18) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyyMMdd")
        End If

        If buydetail.kibo_jikan = "" Then
            rtn(19) = ""
        Else
            rtn(19) = buydetail.kibo_jikan
            ' kibo_jikan is read as an hour and mapped by the first bound it falls below: under 12
            ' gives "60", 12 to 13 gives "62", and so on up to "66" for 20 to 21. 22 or later
            ' gives an empty code, and "15" becomes "63". A non-numeric value makes
            ' Convert.ToInt64 throw, and nothing here catches it.
            Select Case Convert.ToInt64(rtn(19))
                Case Is < 12
                    rtn(19) = "60"      '午前中
                Case Is < 14
                    rtn(19) = "62"
                Case Is < 16
                    rtn(19) = "63"
                Case Is < 18
                    rtn(19) = "64"
                Case Is < 20
                    rtn(19) = "65"
                Case Is < 22
                    rtn(19) = "66"
                Case Else
                    rtn(19) = ""
            End Select
        End If

        rtn(20) = flgDenty
        rtn(21) = flgCool
        rtn(22) = ""

        ' With slip type "3", slot 23 holds the sum of the three product amounts, and any amount
        ' that fails to convert counts as 0. Amounts "1000", "abc" and "500" give "1500".
        If flgDenty = "3" Then
            Dim hsuryo1 As Long
            Dim hsuryo2 As Long
            Dim hsuryo3 As Long
            Try
                hsuryo1 = Convert.ToInt64(buydetail.Syohin_amount1)
            Catch ex As Exception
                hsuryo1 = 0
            End Try
            Try
                hsuryo2 = Convert.ToInt64(buydetail.Syohin_amount2)
            Catch ex As Exception
                hsuryo2 = 0
            End Try
            Try
                hsuryo3 = Convert.ToInt64(buydetail.Syohin_amount3)
            Catch ex As Exception
                hsuryo3 = 0
            End Try
            rtn(23) = (hsuryo1 + hsuryo2 + hsuryo3).ToString
        Else
            rtn(23) = ""
        End If

        '小口伝票は日付指定はなし
        rtn(24) = ""
        ' The finished array is appended to perikancnt, which ue_print clears at the start of each
        ' run.
        perikancnt.Add(rtn)
    End Sub
#End Region

End Class
