' Loads one reservation from t_reservation into this form and wires the toolbar buttons to the
' form's other actions. ue_retrieve queries the row for gs_company, ll_denno and ldt_uketuke, and
' looks up the requester, billing and delivery customer names and the delivery address from
' Customer in the same query. It calls ue_new before filling labels, check boxes, radio buttons,
' combos and text boxes from the row. The List* collections turn stored codes into combo
' positions, and li_entrykbn decides whether the row is shown for modification or as a new entry.
' The method also sets the form-level fields is_add1, is_color, is_color_spot and ls_yoteiflg,
' then shows the period or spot tab page through TpMng.
Imports cmn.cmnConst
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports cmn.ExMSSqlInterface
Imports cls
Imports ExTextBoxs

Imports GrapeCity.Win.PlusPak.Calendar
Imports GrapeCity.Win.PlusPak

Imports GlovalValiable

Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Partial Public Class FrmReservation
    Inherits System.Windows.Forms.Form

#Region "Event処理"

    ''' <summary>
    ''' データの取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_retrieve()

        Dim ls_sql As String
        Dim da_select As New DataSet
        Dim dr As DataRow
        Dim li_cnt As Integer

        ' Each scalar subquery matches Customer on both company_cd and the customer id, so a
        ' missing customer yields NULL for that name column rather than dropping the reservation
        ' row.
        ls_sql = "SELECT r.reserve_no, r.den_toroku_dt, r.order_type, r.irai_id, r.seikyu_id, r.todoke_id, r.order_memo, r.nyukin_cd, "
        ls_sql += "r.haitatsu_kibo_jikan, r.yobi1, r.yobi2, r.yobi3, r.yobi4, r.yobi5, r.yobi6, r.yobi7, "
        ls_sql += "r.golden_week_flg, r.connect_flg, r.connect_type, r.jutyu_chk, r.nyukin_chk, "
        ls_sql += "r.hassou_yotei_chk, r.hassou_chk, r.noshi_flg, r.noshi_cd, r.period_cycle, r.period_dts, "
        ls_sql += "r.period_dte, r.period_syohins, r.period_syohine, r.period_syohin_su, r.spot_haitatsu_kibo_flg, "
        ls_sql += "r.spot_haitatsu_kibo_dt, r.spot_syohin_id1, r.spot_syohin_tanka1, r.spot_syohin_su1, r.spot_syohin_amount1, "
        ls_sql += "r.spot_syohin_id2, r.spot_syohin_tanka2, r.spot_syohin_su2, r.spot_syohin_amount2, r.spot_syohin_id3, "
        ls_sql += "r.spot_syohin_tanka3, r.spot_syohin_su3, r.spot_syohin_amount3, r.yoteisakusei_flg, "
        ls_sql += "( SELECT Customer.Customer_name FROM Customer "
        ls_sql += "WHERE r.company_cd = Customer.company_cd and "
        ls_sql += "r.irai_id = Customer.Customer_id ) as irai_name, "
        ls_sql += "( SELECT Customer.Customer_name FROM Customer "
        ls_sql += "WHERE r.company_cd = Customer.company_cd and "
        ls_sql += "r.seikyu_id = Customer.Customer_id ) as seikyu_name, "
        ls_sql += "( SELECT Customer.Customer_name FROM Customer "
        ls_sql += "WHERE r.company_cd = Customer.company_cd and "
        ls_sql += "r.todoke_id = Customer.Customer_id ) as todoke_name, "
        ls_sql += "( SELECT Customer.Customer_add1 FROM Customer "
        ls_sql += "WHERE r.company_cd = Customer.company_cd and "
        ls_sql += "r.todoke_id = Customer.Customer_id ) as todoke_add1, "
        ls_sql += "period_syohins2, "
        ls_sql += "period_syohins3, "
        ls_sql += "period_syohin_su2, "
        ls_sql += "period_syohin_su3, hinagata_id, period_cycle_su, color_number, period_yobi1, period_yobi2, period_yobi3, "
        ls_sql += "period_yobi4, period_yobi5, period_yobi6, period_yobi7, dentype, nhina_id,yhina_id,khina_id "
        ls_sql += "FROM t_reservation as r "
        ' Single quotes in the company code are doubled so the literal stays closed; the
        ' reservation number and registration date are inserted as their ToString text.
        ls_sql += "WHERE r.company_cd = '" & Replace(gs_company, "'", "''") & "' and "
        ls_sql += "r.reserve_no = '" & ll_denno.ToString & "' and " & "r.den_toroku_dt = '" & ldt_uketuke.ToString & "'"

        ' When the select reports failure, the method returns before ue_new or any control
        ' assignment, so the form keeps whatever it showed before.
        If MySqlSelect(ls_sql, da_select, True) = False Then
            Exit Sub
        End If

        li_cnt = 0

        ' With zero rows nothing is reset or filled, but the tab-page switch at the end still
        ' runs, based on whichever order-type radio button is already checked.
        If da_select.Tables(0).Rows.Count > 0 Then

            ' Called before any row value is applied. Several check boxes below are only ever set
            ' to True, so their unchecked state depends on what ue_new leaves behind.
            ue_new()

            ' The filter targets a single reservation. If several rows came back, each pass
            ' overwrites every control, and the last row's values remain.
            For Each dr In da_select.Tables(0).Rows

                ' Mode 1 shows the stored reservation for modification: number 42 appears as
                ' "000042" in lbl_denno and as "42" in lbl_dbcd, and the date picker is locked.
                ' Any other mode clears the date but still fills the rest from the row.
                If li_entrykbn = 1 Then
                    '予約データの表示
                    lbl_denno.Text = ll_denno.ToString("000000")
                    lbl_dbcd.Text = ll_denno
                    dtp_uketuke.Value = ldt_uketuke
                    dtp_uketuke.Enabled = False

                    ' 予定作成完了の場合は、予定作成・カラー変更を使用不可
                    If dr.Item("yoteisakusei_flg") = "1" Then
                        b_create_yotei_p.Enabled = False
                        b_create_yotei_s.Enabled = False

                        cb_color.Enabled = False
                        cb_color_spot.Enabled = False

                        rb_spot.Enabled = False
                        rb_period.Enabled = False

                        ' ls_yoteiflg is only ever set to "1" here; this method never sets it back
                        ' when the flag is not "1".
                        ls_yoteiflg = "1"
                    End If

                    lbl_mod.Text = "修正"

                Else
                    dtp_uketuke.ResetText()
                    lbl_mod.Text = "新規"
                End If

                ' 通常
                If dr.Item("order_type") = "0" Then
                    rb_period.Checked = True
                Else
                    ' SPOT
                    rb_spot.Checked = True
                End If

                ' IDs are assigned as stored, while the looked-up names pass through
                ' BlankCheckValue because the subqueries can return NULL.
                lbl_irai_id.Text = dr.Item("irai_id")
                lbl_irai_name.Text = BlankCheckValue(dr.Item("irai_name"), TypeS.Str)

                lbl_seikyu_id.Text = dr.Item("seikyu_id")
                lbl_seikyu_name.Text = BlankCheckValue(dr.Item("seikyu_name"), TypeS.Str)

                lbl_todoke_id.Text = dr.Item("todoke_id")
                lbl_todoke_name.Text = BlankCheckValue(dr.Item("todoke_name"), TypeS.Str)
                ' The delivery address is kept in a form field rather than a control.
                is_add1 = BlankCheckValue(dr.Item("todoke_add1"), TypeS.Str)

                txb_memo.Text = BlankCheckValue(dr.Item("order_memo"), TypeS.Str)

                If dr.Item("nyukin_cd").ToString Is Nothing Then
                    cmb_siharai.SelectedIndex = 0
                Else

                    ' The combo position is the stored code's position in ListSiharai, so that
                    ' list must be in the same order as the combo's items.
                    cmb_siharai.SelectedIndex = ListSiharai.IndexOf(dr.Item("nyukin_cd").ToString)
                End If

                ' In VB an empty string compares equal to Nothing, so a blank delivery-time code
                ' selects the first combo item.
                If dr.Item("haitatsu_kibo_jikan").ToString Is Nothing OrElse dr.Item("haitatsu_kibo_jikan").ToString = Nothing Then
                    cmb_kibojikan.SelectedIndex = 0
                Else
                    cmb_kibojikan.SelectedIndex = ListKibojikan.IndexOf(dr.Item("haitatsu_kibo_jikan").ToString)
                End If

                ' The seven delivery weekday flags are only switched on here when the column holds
                ' "1". Every other value leaves the check box as ue_new left it.
                If dr.Item("yobi1") = "1" Then
                    ckb_yobi1.Checked = True
                End If

                If dr.Item("yobi2") = "1" Then
                    ckb_yobi2.Checked = True
                End If

                If dr.Item("yobi3") = "1" Then
                    ckb_yobi3.Checked = True
                End If

                If dr.Item("yobi4") = "1" Then
                    ckb_yobi4.Checked = True
                End If

                If dr.Item("yobi5") = "1" Then
                    ckb_yobi5.Checked = True
                End If

                If dr.Item("yobi6") = "1" Then
                    ckb_yobi6.Checked = True
                End If

                If dr.Item("yobi7") = "1" Then
                    ckb_yobi7.Checked = True
                End If

                ' Paired radio buttons: "1" selects on, and every other value, including blank,
                ' selects off, so one of the pair is always checked.
                If dr.Item("golden_week_flg") = "1" Then
                    rb_goldenweek_on.Checked = True
                Else
                    rb_goldenweek_off.Checked = True
                End If

                If dr.Item("connect_flg") = "1" Then
                    rb_connect_on.Checked = True
                Else
                    rb_connect_off.Checked = True
                End If

                If dr.Item("connect_type").ToString = Nothing Then
                    cmb_connect.SelectedIndex = 0
                Else
                    ' Connection type is chosen by SelectedValue, not by position, so it relies on
                    ' the combo's value binding rather than a List* lookup.
                    cmb_connect.SelectedValue = BlankCheckValue(dr.Item("connect_type"), TypeS.Str)
                End If

                If dr.Item("hinagata_id").ToString = Nothing Then
                    ' Setting SelectedIndex to 0 on a combo with no items throws; the empty Catch
                    ' leaves the combo unselected in that case. The same pattern is used for the
                    ' three template combos below.
                    Try
                        cmb_hinagata.SelectedIndex = 0
                    Catch ex As Exception

                    End Try

                Else
                    cmb_hinagata.SelectedIndex = ListHinaJutyu.IndexOf(dr.Item("hinagata_id").ToString)
                End If

                If dr.Item("nhina_id").ToString = Nothing Then
                    Try
                        cmb_nyukin_hina.SelectedIndex = 0
                    Catch ex As Exception

                    End Try

                Else
                    cmb_nyukin_hina.SelectedIndex = ListHinaNyukin.IndexOf(dr.Item("nhina_id").ToString)
                End If

                If dr.Item("yhina_id").ToString = Nothing Then
                    Try
                        cmn_yotei_hina.SelectedIndex = 0
                    Catch ex As Exception

                    End Try

                Else
                    cmn_yotei_hina.SelectedIndex = ListHinaYotei.IndexOf(dr.Item("yhina_id").ToString)
                End If

                If dr.Item("khina_id").ToString = Nothing Then
                    Try
                        cmn_kanryo_hina.SelectedIndex = 0
                    Catch ex As Exception

                    End Try

                Else
                    cmn_kanryo_hina.SelectedIndex = ListHinaKnaryo.IndexOf(dr.Item("khina_id").ToString)
                End If

                ' Each of these four checks controls its template combo: when the flag is not "1",
                ' the combo is disabled. When the flag is "1", the box is checked and the combo's
                ' enabled state is left unchanged.
                If dr.Item("jutyu_chk") = "1" Then
                    ckb_jutyu.Checked = True
                Else
                    cmb_hinagata.Enabled = False
                End If

                If dr.Item("nyukin_chk") = "1" Then
                    ckb_nyukin.Checked = True
                Else
                    cmb_nyukin_hina.Enabled = False
                End If

                If dr.Item("hassou_yotei_chk") = "1" Then
                    ckb_hassou_yotei.Checked = True
                Else
                    cmn_yotei_hina.Enabled = False
                End If

                If dr.Item("hassou_chk") = "1" Then
                    ckb_hassou.Checked = True
                Else
                    cmn_kanryo_hina.Enabled = False
                End If

                If dr.Item("noshi_flg") = "1" Then
                    rb_nosi_on.Checked = True
                Else
                    rb_nosi_off.Checked = True
                End If

                If dr.Item("noshi_cd").ToString Is Nothing Then
                    cmb_nosi.SelectedIndex = 0
                Else
                    cmb_nosi.SelectedIndex = ListNosi.IndexOf(dr.Item("noshi_cd").ToString)
                End If

                ' A blank cycle selects the first item; otherwise the stored value is matched
                ' through the combo's value binding.
                If dr.Item("period_cycle").ToString = Nothing Then
                    cmb_period_cycle.SelectedIndex = 0
                Else
                    cmb_period_cycle.SelectedValue = BlankCheckValue(dr.Item("period_cycle"), TypeS.Str)
                End If

                ' Cycle position 1 disables the weekday panel and clears its seven boxes; any
                ' other position enables it and runs ChangedYobi. The period_yobi columns are
                ' applied further down and set these same boxes again.
                If cmb_period_cycle.SelectedIndex = 1 Then
                    pnl_c_yobi.Enabled = False

                    ckb_c_yobi1.Checked = False
                    ckb_c_yobi2.Checked = False
                    ckb_c_yobi3.Checked = False
                    ckb_c_yobi4.Checked = False
                    ckb_c_yobi5.Checked = False
                    ckb_c_yobi6.Checked = False
                    ckb_c_yobi0.Checked = False
                Else
                    pnl_c_yobi.Enabled = True

                    Call ChangedYobi()

                End If

                ' Both period dates are assigned straight from the row into the pickers.
                dtp_period_dts.Value = dr.Item("period_dts")
                dtp_period_dte.Value = dr.Item("period_dte")

                If dr.Item("period_syohins").ToString Is Nothing Then
                    cmb_period_syohins.SelectedIndex = 0
                Else
                    cmb_period_syohins.SelectedIndex = ListSyohin.IndexOf(dr.Item("period_syohins").ToString)
                End If

                If dr.Item("period_syohins2").ToString Is Nothing Then
                    cmb_period_syohins2.SelectedIndex = 0
                Else
                    cmb_period_syohins2.SelectedIndex = ListSyohin.IndexOf(dr.Item("period_syohins2").ToString)
                End If

                If dr.Item("period_syohins3").ToString Is Nothing Then
                    cmb_period_syohins3.SelectedIndex = 0
                Else
                    cmb_period_syohins3.SelectedIndex = ListSyohin.IndexOf(dr.Item("period_syohins3").ToString)
                End If

                ' Quantities go through BlankCheckValue with TypeS.Num, the numeric variant,
                ' unlike the text fields above.
                txb_period_syohin_su.Text = BlankCheckValue(dr.Item("period_syohin_su"), TypeS.Num)
                txb_period_syohin_su2.Text = BlankCheckValue(dr.Item("period_syohin_su2"), TypeS.Num)
                txb_period_syohin_su3.Text = BlankCheckValue(dr.Item("period_syohin_su3"), TypeS.Num)

                ' Used for the comma-formatted price and amount text. In .NET formatting, the
                ' "#,##0" pattern groups thousands, so 12000 reads as 12,000.
                Dim clsCmn As New ExTextBoxs.Cls_Cmn

                If dr.Item("spot_haitatsu_kibo_flg") = "1" Then
                    rb_spot_haitatsu_kibo_on.Checked = True
                Else
                    rb_spot_haitatsu_kibo_off.Checked = True
                End If

                ' A blank spot delivery date clears the picker's text instead of assigning a date.
                If dr.Item("spot_haitatsu_kibo_dt").ToString Is Nothing OrElse dr.Item("spot_haitatsu_kibo_dt").ToString = "" Then
                    dtp_spot_haitatsu_kibo.ResetText()
                Else
                    dtp_spot_haitatsu_kibo.Value = dr.Item("spot_haitatsu_kibo_dt")
                End If

                If dr.Item("spot_syohin_id1").ToString Is Nothing Then
                    cmb_spot_syohin1.SelectedIndex = 0
                Else
                    cmb_spot_syohin1.SelectedIndex = ListSyohin.IndexOf(dr.Item("spot_syohin_id1").ToString)
                End If

                ' The unit price is formatted with thousands grouping, as an unsigned integer
                ' limited to the text box's MaxLength.
                txb_spot_syohin_tanka1.Text = clsCmn.RestoreFormatText(BlankCheckValue(dr.Item("spot_syohin_tanka1"), TypeS.Num), "#,##0", Cls_Cmn.EnumAvailableType.UInt, txb_spot_syohin_tanka1.MaxLength)
                txb_spot_syohin_su1.Text = BlankCheckValue(dr.Item("spot_syohin_su1"), TypeS.Num)
                ' The amount boxes get plain values here and are assigned again below in formatted
                ' form. The later assignment is what remains.
                txb_spot_syohin_amount1.Text = BlankCheckValue(dr.Item("spot_syohin_amount1"), TypeS.Num)

                If dr.Item("spot_syohin_id2").ToString Is Nothing Then
                    cmb_spot_syohin2.SelectedIndex = 0
                Else
                    cmb_spot_syohin2.SelectedIndex = ListSyohin.IndexOf(dr.Item("spot_syohin_id2").ToString)
                End If

                txb_spot_syohin_tanka2.Text = clsCmn.RestoreFormatText(BlankCheckValue(dr.Item("spot_syohin_tanka2"), TypeS.Num), "#,##0", Cls_Cmn.EnumAvailableType.UInt, txb_spot_syohin_tanka2.MaxLength)
                txb_spot_syohin_su2.Text = BlankCheckValue(dr.Item("spot_syohin_su2"), TypeS.Num)
                txb_spot_syohin_amount2.Text = BlankCheckValue(dr.Item("spot_syohin_amount2"), TypeS.Num)

                If dr.Item("spot_syohin_id3").ToString Is Nothing Then
                    cmb_spot_syohin3.SelectedIndex = 0
                Else
                    cmb_spot_syohin3.SelectedIndex = ListSyohin.IndexOf(dr.Item("spot_syohin_id3").ToString)
                End If

                txb_spot_syohin_tanka3.Text = clsCmn.RestoreFormatText(BlankCheckValue(dr.Item("spot_syohin_tanka3"), TypeS.Num), "#,##0", Cls_Cmn.EnumAvailableType.UInt, txb_spot_syohin_tanka2.MaxLength)
                txb_spot_syohin_su3.Text = BlankCheckValue(dr.Item("spot_syohin_su3"), TypeS.Num)
                txb_spot_syohin_amount3.Text = BlankCheckValue(dr.Item("spot_syohin_amount3"), TypeS.Num)

                ' The three spot amounts are re-formatted using the MaxLength of the amount-sum
                ' box.
                txb_spot_syohin_amount1.Text = clsCmn.RestoreFormatText(BlankCheckValue(dr.Item("spot_syohin_amount1"), TypeS.Num), "#,##0", Cls_Cmn.EnumAvailableType.UInt, txb_spot_syohin_amount_sum.MaxLength)
                txb_spot_syohin_amount2.Text = clsCmn.RestoreFormatText(BlankCheckValue(dr.Item("spot_syohin_amount2"), TypeS.Num), "#,##0", Cls_Cmn.EnumAvailableType.UInt, txb_spot_syohin_amount_sum.MaxLength)
                txb_spot_syohin_amount3.Text = clsCmn.RestoreFormatText(BlankCheckValue(dr.Item("spot_syohin_amount3"), TypeS.Num), "#,##0", Cls_Cmn.EnumAvailableType.UInt, txb_spot_syohin_amount_sum.MaxLength)

                ' A blank cycle count is skipped, so the text box keeps its previous content.
                If dr.Item("period_cycle_su").ToString <> Nothing Then
                    txt_period_cycle_su.Text = BlankCheckValue(dr.Item("period_cycle_su"), TypeS.Num)
                End If

                ' A blank color code gives both color buttons the default ini_color and the system
                ' control background. Otherwise the code is parsed as an HTML color such as
                ' "#FF0000", and a parse failure falls back to the same defaults.
                If dr.Item("color_number").ToString = Nothing Then
                    is_color = ini_color
                    cb_color.BackColor = System.Drawing.SystemColors.Control

                    is_color_spot = ini_color
                    cb_color_spot.BackColor = System.Drawing.SystemColors.Control

                ElseIf dr.Item("color_number").ToString = "" Then
                    is_color = ini_color
                    cb_color.BackColor = System.Drawing.SystemColors.Control

                    is_color_spot = ini_color
                    cb_color_spot.BackColor = System.Drawing.SystemColors.Control

                Else

                    Try
                        ' The period and spot color buttons share the single color_number column,
                        ' so both always show the same color.
                        cb_color.BackColor = System.Drawing.ColorTranslator.FromHtml(dr.Item("color_number").ToString)
                        is_color = dr.Item("color_number").ToString

                        'ｽﾎﾟｯﾄの色指定用ボタン
                        cb_color_spot.BackColor = System.Drawing.ColorTranslator.FromHtml(dr.Item("color_number").ToString)
                        is_color_spot = dr.Item("color_number").ToString
                    Catch ex As Exception
                        is_color_spot = ini_color
                        cb_color_spot.BackColor = System.Drawing.SystemColors.Control

                        is_color = ini_color
                        cb_color.BackColor = System.Drawing.SystemColors.Control
                    End Try
                End If

                ' Each weekday box is set explicitly to True or False, so earlier state does not
                ' matter. period_yobi1 to period_yobi6 go to ckb_c_yobi1 to ckb_c_yobi6, and
                ' period_yobi7 goes to ckb_c_yobi0.
                If dr.Item("period_yobi1").ToString = "1" Then
                    ckb_c_yobi1.Checked = True
                Else
                    ckb_c_yobi1.Checked = False
                End If

                If dr.Item("period_yobi2").ToString = "1" Then
                    ckb_c_yobi2.Checked = True
                Else
                    ckb_c_yobi2.Checked = False
                End If

                If dr.Item("period_yobi3").ToString = "1" Then
                    ckb_c_yobi3.Checked = True
                Else
                    ckb_c_yobi3.Checked = False
                End If

                If dr.Item("period_yobi4").ToString = "1" Then
                    ckb_c_yobi4.Checked = True
                Else
                    ckb_c_yobi4.Checked = False
                End If

                If dr.Item("period_yobi5").ToString = "1" Then
                    ckb_c_yobi5.Checked = True
                Else
                    ckb_c_yobi5.Checked = False
                End If

                If dr.Item("period_yobi6").ToString = "1" Then
                    ckb_c_yobi6.Checked = True
                Else
                    ckb_c_yobi6.Checked = False
                End If

                If dr.Item("period_yobi7").ToString = "1" Then
                    ckb_c_yobi0.Checked = True
                Else
                    ckb_c_yobi0.Checked = False
                End If

                ' The slip type position comes from ListDentype, with ini_dentype as the fallback
                ' index.
                If dr.Item("dentype").ToString Is Nothing Then
                    cmb_dentype.SelectedIndex = ini_dentype
                Else
                    cmb_dentype.SelectedIndex = ListDentype.IndexOf(dr.Item("dentype").ToString)
                End If

            Next

        End If

        ' A checked period button shows tab page 0 and hides page 1; spot does the reverse. The
        ' tab control is hidden while the pages change and shown again afterward.
        If rb_period.Checked = True Then
            Me.TabControl1.Visible = False
            TpMng.ChangeTabPageVisible(0, True)
            TpMng.ChangeTabPageVisible(1, False)
            Me.TabControl1.Visible = True
        Else
            Me.TabControl1.Visible = False
            TpMng.ChangeTabPageVisible(0, False)
            TpMng.ChangeTabPageVisible(1, True)
            Me.TabControl1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without saving.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        ue_new()
    End Sub

    ''' <summary>
    ''' Runs ue_update with argument 0.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update(0)
    End Sub

    ''' <summary>
    ''' Runs ue_delete for the currently shown reservation state.
    ''' </summary>
    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ' Runs ue_query.
        ue_query()
    End Sub

#End Region

End Class
