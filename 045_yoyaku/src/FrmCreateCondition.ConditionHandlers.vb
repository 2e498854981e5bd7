Imports cls

Partial Public Class FrmCreateCondition

    Private Sub rb_period_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If rb_period.Checked Then
            TpMng.ChangeTabPageVisible(0, True)
            TpMng.ChangeTabPageVisible(1, False)
        End If
    End Sub

    Private Sub rb_spot_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If rb_spot.Checked Then
            TpMng.ChangeTabPageVisible(0, False)
            TpMng.ChangeTabPageVisible(1, True)
        End If
    End Sub

    ''' <summary>
    ''' サイクルの単位: 0=週, 1=日, 2=月, as in FrmReservation.
    ''' </summary>
    Private Sub SetPeriodSycle()
        Dim tbl As New DataTable
        tbl.Columns.Add("cd")
        tbl.Columns.Add("name")
        tbl.Rows.Add("0", "週")
        tbl.Rows.Add("1", "日")
        tbl.Rows.Add("2", "月")
        cmb_period_cycle.DataSource = tbl
        cmb_period_cycle.ValueMember = "cd"
        cmb_period_cycle.DisplayMember = "name"
    End Sub

    ''' <summary>
    ''' 商品一覧 for the three period and the three spot combos (blank first).
    ''' </summary>
    Private Sub GetSyohin()
        Dim ds As DataSet = Nothing
        Dim cmbs As ComboBox() = {cmb_period_syohins, cmb_period_syohins2, cmb_period_syohins3, cmb_spot_syohin1, cmb_spot_syohin2, cmb_spot_syohin3}
        ListSyohin.Clear()
        ListSyohinTanka.Clear()
        For Each cmb As ComboBox In cmbs
            cmb.Items.Clear()
            cmb.Items.Add("")
        Next
        ListSyohin.Add("")
        ListSyohinTanka.Add(0)
        If Not MySqlSelectParm("SELECT syohin_cd, syohin_name, serchcd, tanka FROM m_syohin WHERE company_cd = ? ORDER BY serchcd, syohin_cd", {"@company_cd"}, {ClsGloval.gs_company}, ds) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            ListSyohin.Add(dr("syohin_cd").ToString)
            ListSyohinTanka.Add(CLng(Val(dr("tanka").ToString)))
            For Each cmb As ComboBox In cmbs
                cmb.Items.Add(BlankCheckValue(dr("serchcd"), TypeS.Str).ToString.PadRight(5) & ":" & BlankCheckValue(dr("syohin_name"), TypeS.Str).ToString)
            Next
        Next
    End Sub

    ''' <summary>
    ''' 伝票種類; the company's default slip type is selected first.
    ''' </summary>
    Private Sub GetDentype()
        Dim ds As DataSet = Nothing
        cmb_dentype.Items.Clear()
        ListDentype.Clear()
        If Not MySqlSelectParm("SELECT dentype, denname FROM dentype WHERE hyoji_flg = '1' and denflg = '1' and company_cd = ? ORDER BY sort_no", {"@company_cd"}, {ClsGloval.gs_company}, ds) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            ListDentype.Add(dr("dentype").ToString)
            cmb_dentype.Items.Add(BlankCheckValue(dr("denname"), TypeS.Str))
        Next
        If ListDentype.IndexOf(ClsGloval.gs_inidenpyo) >= 0 Then
            ini_dentype = ListDentype.IndexOf(ClsGloval.gs_inidenpyo)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub b_create_yotei_p_Click(ByVal sender As Object, ByVal e As EventArgs) Handles b_create_yotei_p.Click
        CreateSyukkasiji()
    End Sub

    ''' <summary>
    ''' 注文データ作成: every customer handed over (ids_ds) gets one order for each date of the
    ''' period, or one on the spot's 受付日, laid out in w_yoteisakusei and made by CreateTyumon.
    ''' </summary>
    Private Sub CreateSyukkasiji()
        If ids_ds.Tables.Count = 0 OrElse ids_ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("対象データがありません。")
            Exit Sub
        End If
        If rb_irai_sitei.Checked AndAlso lbl_irai_id.Text.Trim = "" Then
            MessageBox.Show("依頼主を指定してください。")
            Exit Sub
        End If
        If rb_seikyu_sitei.Checked AndAlso lbl_seikyu_id.Text.Trim = "" Then
            MessageBox.Show("請求先を指定してください。")
            Exit Sub
        End If
        If cmb_dentype.SelectedIndex < 0 Then
            MessageBox.Show("送り状種類を選択してください。")
            Exit Sub
        End If
        Dim cmbs As ComboBox() = If(rb_period.Checked, {cmb_period_syohins, cmb_period_syohins2, cmb_period_syohins3}, {cmb_spot_syohin1, cmb_spot_syohin2, cmb_spot_syohin3})
        Dim sus As TextBox() = If(rb_period.Checked, {txb_period_syohin_su, txb_period_syohin_su2, txb_period_syohin_su3}, {txb_spot_syohin_su1, txb_spot_syohin_su2, txb_spot_syohin_su3})
        Dim tankas As TextBox() = {txb_spot_syohin_tanka1, txb_spot_syohin_tanka2, txb_spot_syohin_tanka3}
        If cmbs(0).SelectedIndex <= 0 Then
            MessageBox.Show("商品を選択してください。")
            cmbs(0).Focus()
            Exit Sub
        End If

        Dim dates As New List(Of Date)
        If rb_period.Checked Then
            If dtp_period_dts.Value.Date > dtp_period_dte.Value.Date Then
                MessageBox.Show("期間の指定が間違っています。")
                dtp_period_dts.Focus()
                Exit Sub
            End If
            If Not GetSyukkaDates(dates) Then Exit Sub
            If dates.Count = 0 Then
                MessageBox.Show("作成する日付がありません。")
                Exit Sub
            End If
        End If
        If MessageBox.Show("注文データを作成します。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        '商品 (名称・区分・組み合わせ) と重量・送料グループ
        Dim ids(2), names(2), flgs(2), kumis(2) As String
        Dim su(2), tanka(2) As Long
        Dim ld_juryo As Decimal = 0
        Dim ls_group As String = ""
        For i As Integer = 0 To 2
            If cmbs(i).SelectedIndex <= 0 Then Continue For
            ids(i) = ListSyohin(cmbs(i).SelectedIndex)
            su(i) = NumText(sus(i).Text)
            tanka(i) = If(rb_period.Checked, ListSyohinTanka(cmbs(i).SelectedIndex), NumText(tankas(i).Text))
            Dim lc_syohin As New Cls_syohin
            If lc_syohin.SearchKeySyohin(ids(i), ClsGloval.gs_company, Nothing, Nothing) Then
                names(i) = lc_syohin.syohinname
                flgs(i) = CLng(lc_syohin.syoflg).ToString
                kumis(i) = CLng(lc_syohin.kumiawase_flg).ToString
                ld_juryo += lc_syohin.SyohinJuryo * su(i)
                If i = 0 Then ls_group = BlankCheckValue(lc_syohin.SoryoGroup, TypeS.Str).ToString
            End If
            lc_syohin.Dispose()
        Next

        Dim wk_del As String = "DELETE FROM w_yoteisakusei WHERE sysuser = SYSTEM_USER and company_cd = ?"
        If Not ParmExecute(wk_del, {"@company_cd"}, {ClsGloval.gs_company}, True) Then Exit Sub

        Dim dentype As String = ListDentype(cmb_dentype.SelectedIndex)
        Dim kanrino As Long = 1
        Dim cn As System.Data.OleDb.OleDbConnection = Nothing
        Dim tx As System.Data.OleDb.OleDbTransaction = Nothing
        For Each cust As DataRow In ids_ds.Tables(0).Rows
            Dim li_nissu As Integer = 0
            Dim ll_soryo As Long = 0
            GetSyoyoNissu(dentype, cust("customer_add").ToString, ld_juryo, ls_group, li_nissu, cn, tx, ll_soryo)
            Dim cust_dates As List(Of Date) = If(rb_period.Checked, dates, New List(Of Date)({dtp_uketuke_dt.Value.Date}))
            For Each d As Date In cust_dates
                Dim dendt As String, kibo As String, yotei As String
                If rb_period.Checked Then
                    dendt = Date.Today.ToString("yyyy/MM/dd")
                    kibo = d.ToString("yyyy/MM/dd")
                    yotei = d.AddDays(li_nissu).ToString("yyyy/MM/dd")
                Else
                    dendt = d.ToString("yyyy/MM/dd")
                    kibo = Nothing
                    yotei = Nothing
                End If
                Dim sql As String = "INSERT INTO w_yoteisakusei ( company_cd, reserve_no, den_toroku_dt, kanrino, sysuser, Customer_id, " &
                    "syohin_id1, syohin_su1, syohin_tanka1, syohin_amount1, syohin_name1, syo_flg1, kumiawase_flg1, " &
                    "syohin_id2, syohin_su2, syohin_tanka2, syohin_amount2, syohin_name2, syo_flg2, kumiawase_flg2, " &
                    "syohin_id3, syohin_su3, syohin_tanka3, syohin_amount3, syohin_name3, syo_flg3, kumiawase_flg3, " &
                    "haitatsu_kibo_dt, soryo, yotei_dt ) VALUES ( ?, 0, ?, ?, SYSTEM_USER, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
                Dim vals As New List(Of String)({ClsGloval.gs_company, dendt, kanrino.ToString, cust("customer_id").ToString})
                For i As Integer = 0 To 2
                    vals.AddRange({ids(i), su(i).ToString, tanka(i).ToString, (su(i) * tanka(i)).ToString, names(i), flgs(i), kumis(i)})
                Next
                vals.AddRange({kibo, ll_soryo.ToString, yotei})
                Dim parms As New List(Of String)
                For i As Integer = 0 To vals.Count - 1
                    parms.Add("@p" & i.ToString)
                Next
                If Not ParmExecute(sql, parms.ToArray, vals.ToArray, True) Then Exit Sub
                kanrino += 1
            Next
        Next

        Me.Cursor = Cursors.WaitCursor
        Dim ok As Boolean = CreateTyumon()
        Me.Cursor = Cursors.Default
        ParmExecute(wk_del, {"@company_cd"}, {ClsGloval.gs_company}, True)
        If Not ok Then Exit Sub
        sWaitTime(1000, (kanrino - 1).ToString & "件の注文データを作成しました")
    End Sub

    ''' <summary>
    ''' The dates of the period: every n days (日), the ticked weekdays of every n-th week (週; the
    ''' first date's weekday when none is ticked), or the first date's "n-th weekday" of every n-th
    ''' month (月); with 祝日期間中の送付 不可 none inside the holiday period (祝日期間設定).
    ''' </summary>
    Private Function GetSyukkaDates(ByVal dates As List(Of Date)) As Boolean
        Dim dts As Date = dtp_period_dts.Value.Date
        Dim dte As Date = dtp_period_dte.Value.Date
        Dim su As Integer = CInt(NumText(txt_period_cycle_su.Text))
        If su <= 0 Then su = 1

        Select Case cmb_period_cycle.SelectedIndex
            Case 1
                Dim d As Date = dts
                Do While d <= dte
                    dates.Add(d)
                    d = d.AddDays(su)
                Loop
            Case 2
                Dim li_week As Integer = GetFirstWeekDay(dts, dts.DayOfWeek)
                Dim m As Date = New Date(dts.Year, dts.Month, 1)
                Do While m <= dte
                    Dim nd As Date
                    If GetWeekDay(m.Year, m.Month, dts.DayOfWeek, li_week, nd) AndAlso nd >= dts AndAlso nd <= dte Then
                        dates.Add(nd)
                    End If
                    m = m.AddMonths(su)
                Loop
            Case Else
                Dim flg As Boolean = False
                CheckYobi(flg)
                Dim ticked As Boolean() = {ckb_c_yobi0.Checked, ckb_c_yobi1.Checked, ckb_c_yobi2.Checked, ckb_c_yobi3.Checked, ckb_c_yobi4.Checked, ckb_c_yobi5.Checked, ckb_c_yobi6.Checked}
                If Not flg Then ticked(dts.DayOfWeek) = True
                Dim w As Date = dts.AddDays(-CInt(dts.DayOfWeek))
                Do While w <= dte
                    For i As Integer = 0 To 6
                        Dim d As Date = w.AddDays(i)
                        If ticked(i) AndAlso d >= dts AndAlso d <= dte Then dates.Add(d)
                    Next
                    w = w.AddDays(7 * su)
                Loop
        End Select

        If rb_goldenweek_off.Checked Then
            Dim ds As New DataSet
            If Not MySqlSelectParm("SELECT golden_week_s, golden_week_e FROM m_user_option WHERE company_cd = ? and id = '1' and golden_week_s is not null and golden_week_e is not null",
                                   {"@company_cd"}, {ClsGloval.gs_company}, ds, True) Then Return False
            For Each dr As DataRow In ds.Tables(0).Rows
                dates.RemoveAll(Function(d) d >= CDate(dr("golden_week_s")).Date AndAlso d <= CDate(dr("golden_week_e")).Date)
            Next
        End If
        Return True
    End Function

    Private Shared Function NumText(ByVal s As String) As Long
        Return CLng(Val(s.Replace(",", "")))
    End Function

    Private Sub cmb_period_cycle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_period_cycle.SelectedIndexChanged
        Dim lb_off As Boolean = (cmb_period_cycle.SelectedIndex = 1 OrElse cmb_period_cycle.SelectedIndex = 2)
        pnl_c_yobi.Enabled = Not lb_off
        If lb_off Then
            For Each ckb As CheckBox In {ckb_c_yobi0, ckb_c_yobi1, ckb_c_yobi2, ckb_c_yobi3, ckb_c_yobi4, ckb_c_yobi5, ckb_c_yobi6}
                ckb.Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' 定期商品: a cleared product counts 0; the total quantity follows.
    ''' </summary>
    Private Sub PeriodSyohinChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_period_syohins.SelectedIndexChanged, cmb_period_syohins2.SelectedIndexChanged, cmb_period_syohins3.SelectedIndexChanged
        Dim cmbs As ComboBox() = {cmb_period_syohins, cmb_period_syohins2, cmb_period_syohins3}
        Dim sus As TextBox() = {txb_period_syohin_su, txb_period_syohin_su2, txb_period_syohin_su3}
        Dim ll_sum As Long = 0
        For i As Integer = 0 To 2
            If cmbs(i).SelectedIndex <= 0 Then
                sus(i).Text = "0"
            ElseIf sender Is cmbs(i) AndAlso NumText(sus(i).Text) = 0 Then
                sus(i).Text = "1"
            End If
            ll_sum += NumText(sus(i).Text)
        Next
        txb_period_syohin_su_sum.Text = ll_sum.ToString
    End Sub

    ''' <summary>
    ''' スポット商品: the unit price of the chosen product and the amounts.
    ''' </summary>
    Private Sub SpotSyohinChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_spot_syohin1.SelectedIndexChanged, cmb_spot_syohin2.SelectedIndexChanged, cmb_spot_syohin3.SelectedIndexChanged, txb_spot_syohin_su1.TextChanged, txb_spot_syohin_su2.TextChanged, txb_spot_syohin_su3.TextChanged
        Dim cmbs As ComboBox() = {cmb_spot_syohin1, cmb_spot_syohin2, cmb_spot_syohin3}
        Dim tankas As TextBox() = {txb_spot_syohin_tanka1, txb_spot_syohin_tanka2, txb_spot_syohin_tanka3}
        Dim sus As TextBox() = {txb_spot_syohin_su1, txb_spot_syohin_su2, txb_spot_syohin_su3}
        Dim amounts As TextBox() = {txb_spot_syohin_amount1, txb_spot_syohin_amount2, txb_spot_syohin_amount3}
        Dim ll_sum, ll_susum As Long
        For i As Integer = 0 To 2
            If sender Is cmbs(i) AndAlso cmbs(i).SelectedIndex >= 0 AndAlso cmbs(i).SelectedIndex < ListSyohinTanka.Count Then
                tankas(i).Text = ListSyohinTanka(cmbs(i).SelectedIndex).ToString("#,##0")
            End If
            Dim ll_amount As Long = NumText(tankas(i).Text) * NumText(sus(i).Text)
            amounts(i).Text = ll_amount.ToString("#,##0")
            ll_sum += ll_amount
            ll_susum += NumText(sus(i).Text)
        Next
        txb_spot_syohin_amount_sum.Text = ll_sum.ToString("#,##0")
        txb_spot_syohin_su_sum.Text = ll_susum.ToString
    End Sub

    Private Sub cb_color_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_color.Click
        Dim dialog As New ColorDialog
        If dialog.ShowDialog() = DialogResult.OK Then
            cb_color.BackColor = dialog.Color
            is_color = ColorTranslator.ToHtml(dialog.Color)
        End If
    End Sub

    Private Sub cb_color_spot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_color_spot.Click
        Dim dialog As New ColorDialog
        If dialog.ShowDialog() = DialogResult.OK Then
            cb_color_spot.BackColor = dialog.Color
            is_color_spot = ColorTranslator.ToHtml(dialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' 届け先と同じ: the named requester / billing party is not used.
    ''' </summary>
    Private Sub rb_todoke_dou_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_todoke_dou_irai.CheckedChanged, rb_todoke_dou_sei.CheckedChanged
        b_irai.Enabled = Not rb_todoke_dou_irai.Checked
        cb_irai.Enabled = Not rb_todoke_dou_irai.Checked
        b_seikyu.Enabled = Not rb_todoke_dou_sei.Checked
        cb_seikyu.Enabled = Not rb_todoke_dou_sei.Checked
    End Sub

    '依頼主・請求先の検索
    Private Sub b_irai_Click(ByVal sender As Object, ByVal e As EventArgs) Handles b_irai.Click
        Dim frm As New PremiumCmnForm.FrmLookupCust
        frm.SetValue(ClsGloval)
        frm.ii_custkbn = PremiumCmnForm.EnumSearchType.IraiDefSearch
        AddHandler frm.Select_Customer, Sub(id As String, name As String, add1 As String)
                                            lbl_irai_id.Text = CLng(id).ToString
                                            lbl_irai_name.Text = name
                                            rb_irai_sitei.Checked = True
                                        End Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub b_seikyu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles b_seikyu.Click
        Dim frm As New PremiumCmnForm.FrmLookupCust
        frm.SetValue(ClsGloval)
        frm.ii_custkbn = PremiumCmnForm.EnumSearchType.IraiDefSearch
        AddHandler frm.Select_Customer, Sub(id As String, name As String, add1 As String)
                                            lbl_seikyu_id.Text = CLng(id).ToString
                                            lbl_seikyu_name.Text = name
                                            rb_seikyu_sitei.Checked = True
                                        End Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    '依頼主・請求先の登録・修正 (kihon.Frm_cust)
    Private Sub cb_irai_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_irai.Click
        OpenCust(lbl_irai_id.Text, kihon.EnumCustomerKbn.Irai, AddressOf AddcustomerIrai)
    End Sub

    Private Sub cb_seikyu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_seikyu.Click
        OpenCust(lbl_seikyu_id.Text, kihon.EnumCustomerKbn.Seikyu, AddressOf Addcustomer_Seikyu)
    End Sub

    Private Sub OpenCust(ByVal id As String, ByVal kbn As kihon.EnumCustomerKbn, ByVal after As kihon.Frm_cust.Add_After_CustomerEventHandler)
        Dim fcust As New kihon.Frm_cust
        fcust.SetValue(GetValue)
        If id.Trim = "" Then
            fcust.RowStatus = kihon.EnumRowStatus.NewRow
        Else
            fcust.RowStatus = kihon.EnumRowStatus.ModifyRow
            fcust.il_custid = id.Trim
        End If
        fcust.ParentFrm = kihon.EnumParentFrm.Uketuke
        fcust.CustKbn = kbn
        AddHandler fcust.Add_After_Customer, after
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub

    Private Sub AddcustomerIrai(ByVal CustInfo As List(Of StrCustomer))
        If CustInfo.Count <= 0 Then Exit Sub
        lbl_irai_id.Text = CustInfo(0).Customer_id.ToString
        lbl_irai_name.Text = BlankCheckValue(CustInfo(0).Customer_name, TypeS.Str)
        rb_irai_sitei.Checked = True
    End Sub

    Private Sub Addcustomer_Seikyu(ByVal CustInfo As List(Of StrCustomer))
        If CustInfo.Count <= 0 Then Exit Sub
        lbl_seikyu_id.Text = CustInfo(0).Customer_id.ToString
        lbl_seikyu_name.Text = BlankCheckValue(CustInfo(0).Customer_name, TypeS.Str)
        rb_seikyu_sitei.Checked = True
    End Sub

End Class
