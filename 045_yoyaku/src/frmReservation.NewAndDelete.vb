' Handles the reservation form's start-up, Enter-key focus movement, check boxes that enable their
' template combos, resetting to a blank new entry, and deletion of the shown reservation. On load
' it sets up the tab pages, list and default date range, runs InitialSetup, clears everything
' through ue_new, and loads data with ue_retrieve when ParentKbn is 1. ue_new reloads the list
' through MySqlSelect, CreateSQL and SpreadDataSet and returns every input to its default.
' ue_delete uses the reserve number in lbl_dbcd and the date in dtp_uketuke as its key. It reads
' ls_yoteiflg, which ue_new sets to "0", to decide how rows in buy and buy_detail are handled.
Option Strict Off
Option Explicit On

Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GlovalValiable

Partial Public Class FrmReservation
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


#Region "フォームロード"
    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmReservation_Load(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles MyBase.Load
        'タブページコントロール
        TpMng = New cmn.TabPageManager(TabControl1)
        '指定タブページを表示する(初期表示one画面見せる)
        TpMng.ChangeTabPageVisible(0, True)
        ' Only the first tab page is shown at start-up; page 1 stays hidden until something makes
        ' it visible.
        TpMng.ChangeTabPageVisible(1, False)
        fps_list.Rows.Count() = 0
        '管理番号列の非表示
        fps_list.Columns(1).Visible = False
        ' Column 1 and header row 1 are hidden but still exist, so code can read column 1 even
        ' though users never see it.
        fps_list.ColumnHeader.Rows(1).Visible = False
        '今日の日付から3カ月後までの期間を設定する
        idt_s = Date.Today.Date
        ' The default range runs from today to three months later, for example the 15th of one
        ' month to the 15th three months on. AddMonths clamps to the month's last day, so a start
        ' on the 30th of November ends on the last day of February.
        idt_e = Date.Today.AddMonths(3)


        ' InitialSetup must run before ue_new. ue_new checks Items.Count before setting most
        ' combos, but it sets cmb_connect and cmb_period_cycle to index 0 with no check, so both
        ' must already hold items.
        InitialSetup()


        Call ue_new()
        ' The form is always cleared first, and ue_retrieve then fills it only when ParentKbn is
        ' 1.
        If ParentKbn = 1 Then
            Call ue_retrieve()
        End If

    End Sub
#End Region

#Region "デフォルトのEnterイベント"
    ''' <summary>
    ''' Enterイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub conKeyPress(ByVal sender As System.Object, _
   ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' When Enter is pressed, focus moves forward in tab order. The search includes nested
        ' controls and wraps from the last control back to the first.
        If e.KeyChar = vbCr Then 'ASCIIコード（Keys列挙隊）
            Dim ret1 As Boolean
            Dim ret2 As Boolean
            Dim sTypeName As String  'アクティブコントロールのクラス名を持つ

            'エンターでフォーカス移動
            '現在のコントロールの名前でコントロールTyプを放す
            sTypeName = ActiveControl.GetType().Name
            ' If the SplitContainer itself is active, the search starts from its inner active
            ' control so focus leaves the focused child rather than stopping on the container.
            If sTypeName = "SplitContainer" Then
                ret1 = Me.SelectNextControl(SplitContainer1.ActiveControl, True, True, True, True)
            Else
                'コントロールの移動(次のコントロール,前へ,TABインデックス,親子も,wrp)
                ret2 = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
            '現在のコントロールの名前でコントロールTyプを放す
            sTypeName = ActiveControl.GetType().Name
            ' After the move, the text in a TextBox is selected so that typing replaces the old
            ' value.
            If sTypeName = "TextBox" Then
                CType(ActiveControl, TextBox).SelectAll()
            End If

        End If
    End Sub

#End Region

#Region "伝票種別KeyDown"
    Private Sub cmb_dentype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_dentype.KeyDown

        ' Key code 13 is Enter. A periodic reservation jumps to the cycle combo, and a spot
        ' reservation jumps to the delivery-wish radio button.
        If e.KeyCode = 13 Then

            If rb_period.Checked Then
                cmb_period_cycle.Focus()
            Else
                rb_spot_haitatsu_kibo_on.Focus()
            End If

        End If

    End Sub
#End Region

#Region "各コントロールのチェックイベント"
    ''' <summary>
    '''【チェックマーク】押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
#Region "制作のチェックマーク"
    Private Sub ckb_jutyu_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_jutyu.CheckedChanged
        ' Each of these four handlers enables its template combo only while its check box is
        ' ticked. ue_new disables all four combos directly as well as unticking the boxes.
        If ckb_jutyu.Checked Then
            cmb_hinagata.Enabled = True
        Else
            cmb_hinagata.Enabled = False
        End If
    End Sub
#End Region

#Region "入金のチェックマーク"
    Private Sub ckb_nyukin_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_nyukin.CheckedChanged
        If ckb_nyukin.Checked Then
            cmb_nyukin_hina.Enabled = True
        Else
            cmb_nyukin_hina.Enabled = False
        End If
    End Sub
#End Region

#Region "発送予定のチェックマーク"
    Private Sub ckb_hassou_yotei_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_hassou_yotei.CheckedChanged
        If ckb_hassou_yotei.Checked Then
            cmn_yotei_hina.Enabled = True
        Else
            cmn_yotei_hina.Enabled = False
        End If
    End Sub
#End Region

#Region "発送完了のチェックマーク"
    Private Sub ckb_hassou_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_hassou.CheckedChanged
        If ckb_hassou.Checked Then
            cmn_kanryo_hina.Enabled = True
        Else
            cmn_kanryo_hina.Enabled = False
        End If
    End Sub
#End Region

#End Region

#Region "新規クリア"
    ''' <summary>
    ''' 新規予約読込処理
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub ue_new()

        '全クリア
        fps_list.RowCount = 0
        ' The list is emptied and fixed at five columns before the default data is spread into it.
        fps_list.ColumnCount = 5
        'デフォルト読込
        'SQL取得
        'ds取得
        Dim ds As DataSet
        ds = New DataSet()

        ' SpreadDataSet runs only when the select succeeds. The DataSet is disposed in both cases,
        ' so a failed query leaves the list empty.
        If MySqlSelect(CreateSQL(), ds, True) = True Then
            SpreadDataSet(ds)
        End If
        ds.Dispose()

        ' The mode label shows new entry, and the receipt date picker is enabled again for
        ' editing.
        lbl_mod.Text = "新規"
        '入力項目クリア
        '当日・伝票番号・受付場所
        dtp_uketuke.Enabled = True
        dtp_uketuke.ResetText()
        lbl_denno.Text = ""

        '商品特性
        lbl_dbcd.Text = ""
        '受付ラジオボタン
        rb_period.Checked = True
        '請求・依頼先
        lbl_seikyu_name.Text = ""
        lbl_seikyu_id.Text = ""
        lbl_irai_name.Text = ""
        lbl_irai_id.Text = ""
        lbl_todoke_name.Text = ""
        lbl_todoke_id.Text = ""
        '請求日
        is_add1 = ""

        txb_memo.Text = ""
        If cmb_siharai.Items.Count > 0 Then
            cmb_siharai.SelectedIndex = 0
        End If
        If cmb_kibojikan.Items.Count > 0 Then
            cmb_kibojikan.SelectedIndex = 0
        End If
        ckb_yobi1.Checked = False
        ckb_yobi2.Checked = False
        ckb_yobi3.Checked = False
        ckb_yobi4.Checked = False
        ckb_yobi5.Checked = False
        ckb_yobi6.Checked = False
        ckb_yobi7.Checked = False

        'GWラジオボタン
        rb_goldenweek_on.Checked = True
        '連続ラジオボタン
        rb_connect_on.Checked = True
        cmb_connect.SelectedIndex = 0
        '制作有
        ckb_jutyu.Checked = False
        If cmb_hinagata.Items.Count > 0 Then
            cmb_hinagata.SelectedIndex = 0
        End If
        If cmn_kanryo_hina.Items.Count > 0 Then
            cmn_kanryo_hina.SelectedIndex = 0
        End If
        If cmn_yotei_hina.Items.Count > 0 Then
            cmn_yotei_hina.SelectedIndex = 0
        End If
        If cmb_nyukin_hina.Items.Count > 0 Then
            cmb_nyukin_hina.SelectedIndex = 0
        End If
        cmb_hinagata.Enabled = False
        cmn_kanryo_hina.Enabled = False
        cmn_yotei_hina.Enabled = False
        cmb_nyukin_hina.Enabled = False
        '入金
        ckb_nyukin.Checked = False
        '発送予定
        ckb_hassou_yotei.Checked = False
        '発送完了
        ckb_hassou.Checked = False
        '納期種別
        rb_nosi_off.Checked = True
        If cmb_nosi.Items.Count > 0 Then
            cmb_nosi.SelectedIndex = 0
        End If
        'ﾃﾞﾌｫﾙﾄセット
        If cmb_dentype.Items.Count > 0 Then
            ' ini_dentype is used directly as an index, so it must be less than the item count.
            cmb_dentype.SelectedIndex = ini_dentype
        End If
        '定期周期
        cmb_period_cycle.SelectedIndex = 0
        pnl_c_yobi.Enabled = True
        txt_period_cycle_su.ResetText()
        ckb_c_yobi1.Checked = False

        ckb_c_yobi2.Checked = False
        ckb_c_yobi3.Checked = False
        ckb_c_yobi4.Checked = False
        ckb_c_yobi5.Checked = False
        ckb_c_yobi6.Checked = False
        ckb_c_yobi0.Checked = False
        ckb_c_yobi1.Enabled = True
        ckb_c_yobi2.Enabled = True
        ckb_c_yobi3.Enabled = True
        ckb_c_yobi4.Enabled = True
        ckb_c_yobi5.Enabled = True
        ckb_c_yobi6.Enabled = True
        ckb_c_yobi0.Enabled = True
        '先頭発送日付
        dtp_period_dts.ResetText()
        dtp_period_dte.ResetText()

        '商品（初期個数は１，それ以降０）
        If cmb_period_syohins.Items.Count > 0 Then
            cmb_period_syohins.SelectedIndex = 0
        End If

        If cmb_period_syohins2.Items.Count > 0 Then
            cmb_period_syohins2.SelectedIndex = 0
        End If

        If cmb_period_syohins3.Items.Count > 0 Then
            cmb_period_syohins3.SelectedIndex = 0
        End If
        ' Product quantities start at 1 for the first line and 0 for the other two, so the sum
        ' field starts at 1 to match.
        txb_period_syohin_su.Text = 1
        txb_period_syohin_su2.Text = 0
        txb_period_syohin_su3.Text = 0
        txb_period_syohin_su_sum.Text = 1


        '背景色コントールリセット
        is_color = ini_color
        ' The stored colour goes back to ini_color, while the button shows the plain system colour
        ' rather than that value.
        cb_color.BackColor = SystemColors.Control

        'スポット背景色コントールリセット
        is_color_spot = ini_color
        cb_color_spot.BackColor = SystemColors.Control

        'スポット
        rb_spot_haitatsu_kibo_off.Checked = True
        dtp_spot_haitatsu_kibo.ResetText()
        '初期個数は１，それ以降０）
        If cmb_spot_syohin1.Items.Count > 0 Then
            cmb_spot_syohin1.SelectedIndex = 0
        End If
        If cmb_spot_syohin2.Items.Count > 0 Then
            cmb_spot_syohin2.SelectedIndex = 0
        End If
        If cmb_spot_syohin3.Items.Count > 0 Then
            cmb_spot_syohin3.SelectedIndex = 0
        End If

        txb_spot_syohin_tanka1.Text = 0
        txb_spot_syohin_tanka2.Text = 0
        txb_spot_syohin_tanka3.Text = 0
        txb_spot_syohin_su1.Text = 1
        txb_spot_syohin_su2.Text = 0
        txb_spot_syohin_su3.Text = 0
        txb_spot_syohin_su_sum.Text = 1
        txb_spot_syohin_amount1.Text = 0
        txb_spot_syohin_amount2.Text = 0
        txb_spot_syohin_amount3.Text = 0
        txb_spot_syohin_amount_sum.Text = 0


        '編集可
        '更新ボタン
        cb_update.Enabled = True
        cb_delete.Enabled = True


        b_create_yotei_p.Enabled = True
        b_create_yotei_s.Enabled = True
        cb_color.Enabled = True
        cb_color_spot.Enabled = True
        rb_spot.Enabled = True
        rb_period.Enabled = True

        ' ls_yoteiflg set to "0" means ue_delete will not offer to keep or remove linked order
        ' data before its final confirmation.
        ls_yoteiflg = "0"
        dtp_uketuke.Select()


    End Sub
#End Region

#Region "削除処理"
    Private Sub ue_delete()

        ' The default button is No, so pressing Enter on the dialog cancels the delete.
        Dim result As DialogResult = MessageBox.Show("現在表示している内容を削除します。よろしいですか？", "削除の確認", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        Dim ls_sql As String
        Dim ll_reserve_no As long
        Dim ldt_denymd As DateTime
        Dim ary_sql() As String
        If result = DialogResult.No Then
            Exit Sub
        End If

        ' A blank reservation code gives 0, which skips every database statement and only shows
        ' the message and clears the form. Text that is not numeric makes CLng throw.
        If lbl_dbcd.Text.Trim() = "" Then
            ll_reserve_no = 0
        Else
            ll_reserve_no = CLng(lbl_dbcd.Text)
        End If

        ldt_denymd = dtp_uketuke.Value
        ' The time is removed, but ToString still writes a midnight time in the current culture's
        ' format into the SQL date comparison.
        ldt_denymd = ldt_denymd.Date
        If Not ll_reserve_no = 0 Then

            ' Single quotes in the company code are doubled to keep the literal intact; the
            ' reserve number is numeric and is inserted as is.
            ls_sql = " Delete From t_reservation Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
            ary_sql = {ls_sql, "reserve_no = ", ll_reserve_no.ToString, " and den_toroku_dt = '", ldt_denymd.ToString, "'"}
            ls_sql = String.Concat(ary_sql)

            ' If the reservation delete fails, nothing else runs and the form keeps its contents.
            If Not MySqlDelete(ls_sql, True) = True Then
                Exit Sub
            End If
            sWaitTime(1000, "削除しました")
            ' When ls_yoteiflg is "1", the user is asked whether the linked order data should be
            ' removed too. No clears reserve_no and kanri_no in buy and buy_detail, then exits
            ' without ue_new, so the deleted reservation stays on screen.
            If ls_yoteiflg = "1" Then
                result = MessageBox.Show("注文受付データも削除しますか？", "削除の確認", _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If result = DialogResult.No Then
                    ls_sql = "Update buy Set reserve_no = null, kanri_no = null  Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
                    ary_sql = {ls_sql, "reserve_no = ", ll_reserve_no.ToString, " and den_toroku_dt = '", ldt_denymd.ToString, "'"}
                    ls_sql = String.Concat(ary_sql)
                    If Not MySqlUpdate(ls_sql, True) = True Then
                        Exit Sub
                    End If
                    ls_sql = "Update buy_detail Set reserve_no = null, kanri_no = null  Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
                    ary_sql = {ls_sql, "reserve_no = ", ll_reserve_no.ToString, " and den_toroku_dt = '", ldt_denymd.ToString, "'"}
                    ls_sql = String.Concat(ary_sql)
                    If Not MySqlUpdate(ls_sql, True) = True Then
                        Exit Sub
                    End If

                    Exit Sub

                End If
            End If

            '登録されていた注文データも削除する場合

            result = MessageBox.Show("本当によろしいですか？", "削除の確認", _
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            ' This prompt appears when ls_yoteiflg is not "1" or the user answered Yes above. The
            ' reservation row is already deleted at this point, so No only unlinks the buy and
            ' buy_detail rows and exits without clearing the form.
            If result = DialogResult.No Then
                ls_sql = "Update buy Set reserve_no = null, kanri_no = null  Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
                ary_sql = {ls_sql, "reserve_no = ", ll_reserve_no.ToString, " and den_toroku_dt = '", ldt_denymd.ToString, "'"}
                ls_sql = String.Concat(ary_sql)
                If Not MySqlUpdate(ls_sql, True) = True Then
                    Exit Sub
                End If
                ls_sql = "Update buy_detail Set reserve_no = null, kanri_no = null  Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
                ary_sql = {ls_sql, "reserve_no = ", ll_reserve_no.ToString, " and den_toroku_dt = '", ldt_denymd.ToString, "'"}
                ls_sql = String.Concat(ary_sql)
                If Not MySqlUpdate(ls_sql, True) = True Then
                    Exit Sub
                End If

                Exit Sub

            End If

            ' Yes to every prompt deletes the buy rows that share the company, reserve number and
            ' entry date.
            ls_sql = "Delete from buy Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and "
            ary_sql = {ls_sql, "reserve_no = ", ll_reserve_no.ToString, " and den_toroku_dt = '", ldt_denymd.ToString, "'"}
            ls_sql = String.Concat(ary_sql)
            If Not MySqlDelete(ls_sql, True) = True Then
                Exit Sub
            End If

        End If

        ' This is reached after a full deletion or when the reserve number was 0; ue_new then
        ' resets the inputs and reloads the list.
        sWaitTime(1000, "削除しました")
        ue_new()

    End Sub
#End Region

End Class
