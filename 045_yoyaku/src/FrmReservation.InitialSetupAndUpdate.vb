Imports cls

Partial Public Class FrmReservation

    ''' <summary>
    ''' 初期設定: the lists of the combos and the handlers, as FrmCreateCondition.InitialSetup does.
    ''' </summary>
    Private Sub InitialSetup()
        For Each ctl As Control In Me.pnl_header.Controls
            Select Case ctl.GetType.Name
                Case "TextBox", "ExTextBox", "DateTimePicker"
                    AddHandler ctl.KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    If ctl.Name <> "cmb_dentype" Then
                        AddHandler ctl.KeyPress, AddressOf conKeyPress
                    End If
            End Select
        Next

        AddHandler Me.rb_period.CheckedChanged, AddressOf Me.rb_period_CheckedChanged
        AddHandler Me.rb_spot.CheckedChanged, AddressOf Me.rb_spot_CheckedChanged
        AddHandler Me.cmb_period_cycle.SelectedIndexChanged, AddressOf Me.cmb_period_cycle_SelectedIndexChanged
        AddHandler Me.cmb_spot_syohin1.SelectedIndexChanged, AddressOf Me.SpotSyohinChanged
        AddHandler Me.cmb_spot_syohin2.SelectedIndexChanged, AddressOf Me.SpotSyohinChanged
        AddHandler Me.cmb_spot_syohin3.SelectedIndexChanged, AddressOf Me.SpotSyohinChanged
        AddHandler Me.txb_spot_syohin_su1.TextChanged, AddressOf Me.SpotSyohinChanged
        AddHandler Me.txb_spot_syohin_su2.TextChanged, AddressOf Me.SpotSyohinChanged
        AddHandler Me.txb_spot_syohin_su3.TextChanged, AddressOf Me.SpotSyohinChanged

        '期間の定期設定
        SetPeriodSycle()

        '事前連絡の方法 0=FAX/1=メール/2=電話
        Dim tbl As New DataTable
        tbl.Columns.Add("cd")
        tbl.Columns.Add("name")
        tbl.Rows.Add("0", "FAX")
        tbl.Rows.Add("1", "メール")
        tbl.Rows.Add("2", "TEL")
        cmb_connect.DataSource = tbl
        cmb_connect.ValueMember = "cd"
        cmb_connect.DisplayMember = "name"

        GetList("SELECT nyukin_cd, nyukin_name FROM Nyukin WHERE company_cd = ? ORDER BY nyukin_cd", cmb_siharai, ListSiharai, False)
        GetList("SELECT noshi_cd, noshi_name FROM m_noshi WHERE company_cd = ? ORDER BY noshi_cd", cmb_nosi, ListNosi, False)
        GetList("SELECT id, hinagata_name FROM t_mail_hinagata WHERE kbn = '1' ORDER BY id", cmb_hinagata, ListHinaJutyu, True)
        GetList("SELECT id, hinagata_name FROM t_mail_hinagata WHERE kbn = '4' ORDER BY id", cmb_nyukin_hina, ListHinaNyukin, True)
        GetList("SELECT id, hinagata_name FROM t_mail_hinagata WHERE kbn = '2' ORDER BY id", cmn_yotei_hina, ListHinaYotei, True)
        GetList("SELECT id, hinagata_name FROM t_mail_hinagata WHERE kbn = '3' ORDER BY id", cmn_kanryo_hina, ListHinaKnaryo, True)

        '商品key設定
        GetSyohin()

        '伝票種類設定
        GetList("SELECT dentype, denname FROM dentype WHERE hyoji_flg = '1' and denflg = '1' and company_cd = ? ORDER BY sort_no", cmb_dentype, ListDentype, False)
        If ListDentype.IndexOf(ClsGloval.gs_inidenpyo) >= 0 Then
            ini_dentype = ListDentype.IndexOf(ClsGloval.gs_inidenpyo)
        End If

        Label20.Visible = ClsGloval.ClsUnit.Keikaku
        cb_color.Visible = ClsGloval.ClsUnit.Keikaku
        Label21.Visible = ClsGloval.ClsUnit.Keikaku
        cb_color_spot.Visible = ClsGloval.ClsUnit.Keikaku
    End Sub

    ''' <summary>
    ''' Fills a combo with the names and its list with the codes of a company's table.
    ''' </summary>
    Private Sub GetList(ByVal sql As String, ByVal cmb As ComboBox, ByVal list As List(Of String), ByVal blank As Boolean)
        Dim ds As DataSet = Nothing
        cmb.Items.Clear()
        list.Clear()
        If blank Then
            list.Add("")
            cmb.Items.Add("")
        End If
        If sql.Contains("?") Then
            If Not MySqlSelectParm(sql, {"@company_cd"}, {ClsGloval.gs_company}, ds) Then Exit Sub
        ElseIf Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            list.Add(BlankCheckValue(dr(0), TypeS.Str).ToString.Trim)
            cmb.Items.Add(BlankCheckValue(dr(1), TypeS.Str).ToString)
        Next
    End Sub

    ''' <summary>
    ''' サイクルの単位: 0=週, 1=日, 2=月 (t_reservation.period_cycle).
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
    ''' 商品一覧: one list of codes and prices for the three period and the three spot combos.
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
    ''' 希望時間帯: the time slots of the slip type's carrier (m_kibojikan); code "0" is none.
    ''' </summary>
    Private Sub GetKibojikan(ByVal gyosya As String)
        Dim ds As DataSet = Nothing
        Dim ls_old As String = ""
        If cmb_kibojikan.SelectedIndex >= 0 Then ls_old = ListKibojikan(cmb_kibojikan.SelectedIndex)
        cmb_kibojikan.Items.Clear()
        ListKibojikan.Clear()
        ListKibojikan.Add("0")
        cmb_kibojikan.Items.Add("")
        If MySqlSelectParm("SELECT kibo_jikan, jikan_name FROM m_kibojikan WHERE company_cd = ? and gyosya_cd = ? ORDER BY kibo_jikan",
                           {"@company_cd", "@gyosya_cd"}, {ClsGloval.gs_company, CLng(Val(gyosya)).ToString}, ds) Then
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr("kibo_jikan").ToString.Trim <> "0" Then
                    ListKibojikan.Add(dr("kibo_jikan").ToString.Trim)
                    cmb_kibojikan.Items.Add(BlankCheckValue(dr("jikan_name"), TypeS.Str))
                End If
            Next
        End If
        cmb_kibojikan.SelectedIndex = Math.Max(0, ListKibojikan.IndexOf(ls_old))
    End Sub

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

    Private Sub cmb_period_cycle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If cmb_period_cycle.SelectedIndex = 1 Then
            pnl_c_yobi.Enabled = False
            For Each ckb As CheckBox In {ckb_c_yobi0, ckb_c_yobi1, ckb_c_yobi2, ckb_c_yobi3, ckb_c_yobi4, ckb_c_yobi5, ckb_c_yobi6}
                ckb.Checked = False
            Next
        Else
            pnl_c_yobi.Enabled = True
            ChangedYobi()
        End If
    End Sub

    ''' <summary>
    ''' 月ごとは先頭発送日の「第何週の何曜日」で決まるので曜日は選べない。週ごとは曜日を選ぶ。
    ''' </summary>
    Private Sub ChangedYobi()
        Dim lb_month As Boolean = (cmb_period_cycle.SelectedIndex = 2)
        For Each ckb As CheckBox In {ckb_c_yobi0, ckb_c_yobi1, ckb_c_yobi2, ckb_c_yobi3, ckb_c_yobi4, ckb_c_yobi5, ckb_c_yobi6}
            ckb.Enabled = Not lb_month
            If lb_month Then ckb.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' スポット商品: the unit price of the chosen product and the amounts.
    ''' </summary>
    Private Sub SpotSyohinChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim cmbs As ComboBox() = {cmb_spot_syohin1, cmb_spot_syohin2, cmb_spot_syohin3}
        Dim tankas As TextBox() = {txb_spot_syohin_tanka1, txb_spot_syohin_tanka2, txb_spot_syohin_tanka3}
        Dim sus As TextBox() = {txb_spot_syohin_su1, txb_spot_syohin_su2, txb_spot_syohin_su3}
        Dim amounts As TextBox() = {txb_spot_syohin_amount1, txb_spot_syohin_amount2, txb_spot_syohin_amount3}
        Dim ll_sum, ll_susum As Long
        For i As Integer = 0 To 2
            If sender Is cmbs(i) AndAlso cmbs(i).SelectedIndex >= 0 Then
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

    Private Shared Function NumText(ByVal s As String) As Long
        Return CLng(Val(s.Replace(",", "")))
    End Function

    Private Function ListValue(ByVal list As List(Of String), ByVal cmb As ComboBox) As String
        If cmb.SelectedIndex < 0 OrElse cmb.SelectedIndex >= list.Count OrElse list(cmb.SelectedIndex) = "" Then
            Return Nothing
        End If
        Return list(cmb.SelectedIndex)
    End Function

    Private Shared Function Flg(ByVal b As Boolean) As String
        Return If(b, "1", "0")
    End Function

    ''' <summary>
    ''' 保存: t_reservation gets a new number (m_ctrl "yo") or its row is rewritten.
    ''' kbn 0 tells the user; 1 saves quietly before the orders are made.
    ''' </summary>
    Private Function ue_update(ByVal kbn As Integer) As Boolean
        If lbl_irai_id.Text.Trim = "" Then
            MessageBox.Show("依頼主を指定してください。")
            Return False
        End If
        If lbl_seikyu_id.Text.Trim = "" Then
            MessageBox.Show("請求先を指定してください。")
            Return False
        End If
        If lbl_todoke_id.Text.Trim = "" Then
            MessageBox.Show("届け先を指定してください。")
            Return False
        End If
        If rb_period.Checked AndAlso dtp_period_dte.Value.Date < dtp_period_dts.Value.Date Then
            MessageBox.Show("期間の指定が間違っています。")
            dtp_period_dts.Focus()
            Return False
        End If

        Dim ll_reserve_no As Long
        Dim lb_new As Boolean = (lbl_dbcd.Text.Trim = "")
        Dim ldt_uketuke As Date = dtp_uketuke.Value.Date
        If lb_new Then
            If Not cmn.calcCommon.f_get_denno("yo", "yo", "予約番号", ll_reserve_no, ClsGloval.gs_company, "2") Then
                Return False
            End If
        Else
            ll_reserve_no = CLng(lbl_dbcd.Text)
        End If

        Dim cols As New List(Of String)
        Dim vals As New List(Of String)
        Dim add As Action(Of String, String) = Sub(c, v)
                                                   cols.Add(c)
                                                   vals.Add(v)
                                               End Sub
        add("order_type", If(rb_period.Checked, "0", "1"))
        add("irai_id", lbl_irai_id.Text.Trim)
        add("seikyu_id", lbl_seikyu_id.Text.Trim)
        add("todoke_id", lbl_todoke_id.Text.Trim)
        add("order_memo", txb_memo.Text)
        add("nyukin_cd", ListValue(ListSiharai, cmb_siharai))
        add("haitatsu_kibo_jikan", ListValue(ListKibojikan, cmb_kibojikan))
        Dim yobis As CheckBox() = {ckb_yobi1, ckb_yobi2, ckb_yobi3, ckb_yobi4, ckb_yobi5, ckb_yobi6, ckb_yobi7}
        For i As Integer = 0 To 6
            add("yobi" & (i + 1).ToString, Flg(yobis(i).Checked))
        Next
        add("golden_week_flg", Flg(rb_goldenweek_on.Checked))
        add("connect_flg", Flg(rb_connect_on.Checked))
        add("connect_type", If(cmb_connect.SelectedValue Is Nothing, Nothing, cmb_connect.SelectedValue.ToString))
        add("jutyu_chk", Flg(ckb_jutyu.Checked))
        add("nyukin_chk", Flg(ckb_nyukin.Checked))
        add("hassou_yotei_chk", Flg(ckb_hassou_yotei.Checked))
        add("hassou_chk", Flg(ckb_hassou.Checked))
        add("noshi_flg", Flg(rb_nosi_on.Checked))
        add("noshi_cd", ListValue(ListNosi, cmb_nosi))
        add("period_cycle", If(cmb_period_cycle.SelectedValue Is Nothing, Nothing, cmb_period_cycle.SelectedValue.ToString))
        add("period_cycle_su", NumText(txt_period_cycle_su.Text).ToString)
        add("period_dts", dtp_period_dts.Value.ToString("yyyy/MM/dd"))
        add("period_dte", dtp_period_dte.Value.ToString("yyyy/MM/dd"))
        add("period_syohins", ListValue(ListSyohin, cmb_period_syohins))
        add("period_syohins2", ListValue(ListSyohin, cmb_period_syohins2))
        add("period_syohins3", ListValue(ListSyohin, cmb_period_syohins3))
        add("period_syohin_su", NumText(txb_period_syohin_su.Text).ToString)
        add("period_syohin_su2", NumText(txb_period_syohin_su2.Text).ToString)
        add("period_syohin_su3", NumText(txb_period_syohin_su3.Text).ToString)
        Dim c_yobis As CheckBox() = {ckb_c_yobi1, ckb_c_yobi2, ckb_c_yobi3, ckb_c_yobi4, ckb_c_yobi5, ckb_c_yobi6, ckb_c_yobi0}
        For i As Integer = 0 To 6
            add("period_yobi" & (i + 1).ToString, Flg(c_yobis(i).Checked))
        Next
        add("spot_haitatsu_kibo_flg", Flg(rb_spot_haitatsu_kibo_on.Checked))
        add("spot_haitatsu_kibo_dt", If(rb_spot_haitatsu_kibo_on.Checked, dtp_spot_haitatsu_kibo.Value.ToString("yyyy/MM/dd"), Nothing))
        Dim spots As ComboBox() = {cmb_spot_syohin1, cmb_spot_syohin2, cmb_spot_syohin3}
        Dim tankas As TextBox() = {txb_spot_syohin_tanka1, txb_spot_syohin_tanka2, txb_spot_syohin_tanka3}
        Dim sus As TextBox() = {txb_spot_syohin_su1, txb_spot_syohin_su2, txb_spot_syohin_su3}
        Dim amounts As TextBox() = {txb_spot_syohin_amount1, txb_spot_syohin_amount2, txb_spot_syohin_amount3}
        For i As Integer = 0 To 2
            Dim n As String = (i + 1).ToString
            add("spot_syohin_id" & n, ListValue(ListSyohin, spots(i)))
            add("spot_syohin_tanka" & n, NumText(tankas(i).Text).ToString)
            add("spot_syohin_su" & n, NumText(sus(i).Text).ToString)
            add("spot_syohin_amount" & n, NumText(amounts(i).Text).ToString)
        Next
        add("hinagata_id", ListValue(ListHinaJutyu, cmb_hinagata))
        add("nhina_id", ListValue(ListHinaNyukin, cmb_nyukin_hina))
        add("yhina_id", ListValue(ListHinaYotei, cmn_yotei_hina))
        add("khina_id", ListValue(ListHinaKnaryo, cmn_kanryo_hina))
        add("color_number", If(rb_spot.Checked, is_color_spot, is_color))
        add("dentype", ListValue(ListDentype, cmb_dentype))
        add("koshin_dt", Date.Now.ToString("yyyy/MM/dd HH:mm:ss"))

        Dim sql As String
        If lb_new Then
            sql = "INSERT INTO t_reservation ( " & String.Join(", ", cols) & ", company_cd, reserve_no, den_toroku_dt ) VALUES ( "
            sql &= String.Join(", ", cols.Select(Function(c) "?")) & ", ?, ?, ? )"
        Else
            sql = "UPDATE t_reservation SET " & String.Join(", ", cols.Select(Function(c) c & " = ?"))
            sql &= " WHERE company_cd = ? and reserve_no = ? and den_toroku_dt = ?"
        End If
        cols.AddRange({"company_cd", "reserve_no", "den_toroku_dt"})
        vals.AddRange({ClsGloval.gs_company, ll_reserve_no.ToString, ldt_uketuke.ToString("yyyy/MM/dd")})

        If Not ParmExecute(sql, cols.Select(Function(c) "@" & c).ToArray, vals.ToArray, True) Then
            Return False
        End If

        lbl_dbcd.Text = ll_reserve_no.ToString
        lbl_denno.Text = ll_reserve_no.ToString("000000")
        lbl_mod.Text = "修正"
        dtp_uketuke.Enabled = False
        If kbn = 0 Then
            sWaitTime(1000, "保存しました")
        End If
        Return True
    End Function

    ''' <summary>
    ''' 修正: a reservation chosen in FrmReservationSearch (1 修正, 2 コピー) is read into the form.
    ''' </summary>
    Private Sub ue_query()
        Dim frm As New FrmReservationSearch
        frm.ShowDialog()
        If frm.ib_rtc Then
            ll_denno = frm.il_denno
            ldt_uketuke = frm.idt_uketuke
            li_entrykbn = frm.ii_entrykbn
            ue_retrieve()
        End If
        frm.Dispose()
    End Sub

    Private Sub AddcustomerIrai(ByVal CustInfo As List(Of StrCustomer))
        If CustInfo.Count <= 0 Then Exit Sub
        lbl_irai_id.Text = CustInfo(0).Customer_id.ToString
        lbl_irai_name.Text = BlankCheckValue(CustInfo(0).Customer_name, TypeS.Str)
    End Sub

    Private Sub Addcustomer_Seikyu(ByVal CustInfo As List(Of StrCustomer))
        If CustInfo.Count <= 0 Then Exit Sub
        lbl_seikyu_id.Text = CustInfo(0).Customer_id.ToString
        lbl_seikyu_name.Text = BlankCheckValue(CustInfo(0).Customer_name, TypeS.Str)
    End Sub

    Private Sub AddcustomerTodoke(ByVal CustInfo As List(Of StrCustomer))
        If CustInfo.Count <= 0 Then Exit Sub
        lbl_todoke_id.Text = CustInfo(0).Customer_id.ToString
        lbl_todoke_name.Text = BlankCheckValue(CustInfo(0).Customer_name, TypeS.Str)
        is_add1 = BlankCheckValue(CustInfo(0).Customer_add1, TypeS.Str)
    End Sub

    ''' <summary>
    ''' 注文受付データ作成: saves, lays the reservation out on its dates (w_yoteisakusei) and makes
    ''' the orders of them (CreateTyumon); the reservation is then marked as done.
    ''' </summary>
    Private Sub CreateSyukkasiji()
        If MessageBox.Show("注文受付データを作成します。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        If Not ue_update(1) Then Exit Sub

        Dim dates As New List(Of Date)
        If Not GetSyukkaDates(dates) Then Exit Sub
        If dates.Count = 0 Then
            MessageBox.Show("作成する日付がありません。")
            Exit Sub
        End If

        Dim wk_del As String = "DELETE FROM w_yoteisakusei WHERE sysuser = SYSTEM_USER and company_cd = ?"
        If Not ParmExecute(wk_del, {"@company_cd"}, {ClsGloval.gs_company}, True) Then Exit Sub

        Dim li_nissu As Integer = 0
        Dim ll_soryo As Long = 0
        GetSyoyoNissu(ListValue(ListDentype, cmb_dentype), li_nissu, ll_soryo)

        Dim lb_yobi As Boolean = ckb_yobi1.Checked Or ckb_yobi2.Checked Or ckb_yobi3.Checked Or ckb_yobi4.Checked Or ckb_yobi5.Checked Or ckb_yobi6.Checked Or ckb_yobi7.Checked
        Dim kanrino As Long = 1
        For Each d As Date In dates
            Dim st As New StrSyukasiji
            If rb_period.Checked Then
                SetSyohin(cmb_period_syohins, NumText(txb_period_syohin_su.Text), -1, st.SyohinId, st.SyohinSu, st.SyohinTanka, st.SyohinAmount, st.SyohinName, st.SyohinFlg)
                SetSyohin(cmb_period_syohins2, NumText(txb_period_syohin_su2.Text), -1, st.SyohinId2, st.SyohinSu2, st.SyohinTanka2, st.SyohinAmount2, st.SyohinName2, st.SyohinFlg2)
                SetSyohin(cmb_period_syohins3, NumText(txb_period_syohin_su3.Text), -1, st.SyohinId3, st.SyohinSu3, st.SyohinTanka3, st.SyohinAmount3, st.SyohinName3, st.SyohinFlg3)
            Else
                SetSyohin(cmb_spot_syohin1, NumText(txb_spot_syohin_su1.Text), NumText(txb_spot_syohin_tanka1.Text), st.SyohinId, st.SyohinSu, st.SyohinTanka, st.SyohinAmount, st.SyohinName, st.SyohinFlg)
                SetSyohin(cmb_spot_syohin2, NumText(txb_spot_syohin_su2.Text), NumText(txb_spot_syohin_tanka2.Text), st.SyohinId2, st.SyohinSu2, st.SyohinTanka2, st.SyohinAmount2, st.SyohinName2, st.SyohinFlg2)
                SetSyohin(cmb_spot_syohin3, NumText(txb_spot_syohin_su3.Text), NumText(txb_spot_syohin_tanka3.Text), st.SyohinId3, st.SyohinSu3, st.SyohinTanka3, st.SyohinAmount3, st.SyohinName3, st.SyohinFlg3)
            End If
            st.kanrino = kanrino
            st.Soryo = ll_soryo.ToString
            If d = Date.MinValue Then
                '配達希望なしのスポット
                st.KiboDt = Nothing
                st.YoteiDt = Nothing
            Else
                Dim kibo As Date = d
                If lb_yobi AndAlso Not CheckYobi(d, kibo) Then kibo = d
                st.KiboDt = kibo.ToString("yyyy/MM/dd")
                st.YoteiDt = kibo.AddDays(li_nissu).ToString("yyyy/MM/dd")
            End If
            If Not CreateTempData(st) Then Exit Sub
            kanrino += 1
        Next

        If Not CreateTyumon() Then Exit Sub

        ParmExecute(wk_del, {"@company_cd"}, {ClsGloval.gs_company}, True)
        If Not ParmExecute("UPDATE t_reservation SET yoteisakusei_flg = '1' WHERE company_cd = ? and reserve_no = ? and den_toroku_dt = ?",
                           {"@company_cd", "@reserve_no", "@den_toroku_dt"},
                           {ClsGloval.gs_company, lbl_dbcd.Text, dtp_uketuke.Value.ToString("yyyy/MM/dd")}, True) Then
            Exit Sub
        End If

        b_create_yotei_p.Enabled = False
        b_create_yotei_s.Enabled = False
        cb_color.Enabled = False
        cb_color_spot.Enabled = False
        rb_spot.Enabled = False
        rb_period.Enabled = False
        ls_yoteiflg = "1"
        sWaitTime(1000, (kanrino - 1).ToString & "件の注文受付データを作成しました")

        Dim ds As New DataSet
        If MySqlSelect(CreateSQL(), ds, True) Then
            SpreadDataSet(ds)
        End If
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' One product slot of a dated order: price from the form (spot) or the master (period).
    ''' </summary>
    Private Sub SetSyohin(ByVal cmb As ComboBox, ByVal su As Long, ByVal tanka As Long, ByRef id As String, ByRef rsu As Long, ByRef rtanka As Decimal, ByRef ramount As Decimal, ByRef rname As String, ByRef rflg As String)
        id = ListValue(ListSyohin, cmb)
        If id Is Nothing Then
            rsu = 0
            rtanka = 0
            ramount = 0
            Exit Sub
        End If
        Dim lc_syohin As New Cls_syohin
        If lc_syohin.SearchKeySyohin(id, ClsGloval.gs_company, Nothing, Nothing) Then
            rname = lc_syohin.syohinname
            rflg = CLng(lc_syohin.syoflg).ToString
        End If
        lc_syohin.Dispose()
        If tanka < 0 Then tanka = ListSyohinTanka(cmb.SelectedIndex)
        rsu = su
        rtanka = tanka
        ramount = tanka * su
    End Sub

    ''' <summary>
    ''' The delivery dates of the reservation. Period: from the first to the last date, every n days
    ''' (日), on the ticked weekdays of every n-th week (週; the first date's weekday when none is
    ''' ticked), or on the first date's "n-th weekday" of every n-th month (月). Spot: its one date
    ''' (Date.MinValue when no date is asked for).
    ''' </summary>
    Private Function GetSyukkaDates(ByVal dates As List(Of Date)) As Boolean
        If rb_spot.Checked Then
            If rb_spot_haitatsu_kibo_on.Checked Then
                dates.Add(dtp_spot_haitatsu_kibo.Value.Date)
            Else
                dates.Add(Date.MinValue)
            End If
            Return True
        End If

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

        '祝日期間中の送付 不可: no dates inside the period of 祝日期間設定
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

    Private Sub cb_color_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_color.Click
        Dim dialog As New ColorDialog
        If dialog.ShowDialog() = DialogResult.OK Then
            cb_color.BackColor = dialog.Color
            is_color = ColorTranslator.ToHtml(dialog.Color)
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

    Private Sub rb_spot_haitatsu_kibo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_spot_haitatsu_kibo_on.CheckedChanged, rb_spot_haitatsu_kibo_off.CheckedChanged
        dtp_spot_haitatsu_kibo.Enabled = rb_spot_haitatsu_kibo_on.Checked
    End Sub

    '依頼主・請求先・届け先の検索
    Private Sub b_irai_Click(ByVal sender As Object, ByVal e As EventArgs) Handles b_irai.Click, b_seikyu.Click, b_todoke.Click
        Dim frm As New PremiumCmnForm.FrmLookupCust
        frm.SetValue(ClsGloval)
        frm.ii_custkbn = If(sender Is b_todoke, PremiumCmnForm.EnumSearchType.IraiTodokeSearch, PremiumCmnForm.EnumSearchType.IraiDefSearch)
        AddHandler frm.Select_Customer, Sub(id As String, name As String, add1 As String)
                                            Dim cust As New StrCustomer With {.Customer_id = CLng(id), .Customer_name = name, .Customer_add1 = add1}
                                            Dim list As New List(Of StrCustomer)({cust})
                                            If sender Is b_irai Then
                                                AddcustomerIrai(list)
                                            ElseIf sender Is b_seikyu Then
                                                Addcustomer_Seikyu(list)
                                            Else
                                                AddcustomerTodoke(list)
                                            End If
                                        End Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    '依頼主・請求先・届け先の登録・修正 (▼ の新規・修正と同じ)
    Private Sub cb_irai_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_irai.Click
        If lbl_irai_id.Text.Trim = "" Then 新規ToolStripMenuItem.PerformClick() Else 修正ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub cb_seikyu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_seikyu.Click
        If lbl_seikyu_id.Text.Trim = "" Then ToolStripMenuItem1.PerformClick() Else ToolStripMenuItem2.PerformClick()
    End Sub

    Private Sub cb_todoke_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_todoke.Click
        If lbl_todoke_id.Text.Trim = "" Then ToolStripMenuItem3.PerformClick() Else ToolStripMenuItem4.PerformClick()
    End Sub

End Class
