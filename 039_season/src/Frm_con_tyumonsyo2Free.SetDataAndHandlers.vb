' Fills the search form from values saved in ClsGloval, shows or enables inputs to match the
' chosen radio buttons, and takes dates back from pop-up calendar forms. SetData restores each
' condition group by checking a radio button and then calling the matching change routine, so the
' right inputs are visible before list items are checked or dates are filled in. Both output
' buttons first write the layout settings to the INI section through ue_save. They then require an
' existing layout file, set ib_preview and call ue_ok. Each calendar button subscribes to
' Click_day so the picked date is written back as yyyy/MM/dd.
Imports cmn

Partial Public Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '画面表示時の処理
    Private Sub SetData()
        ' Starts in the all-customers mode, so SearchKbnChanged hides the text box and all three
        ' checked lists; the saved checks below are applied to lists that are hidden.
        rb_all.Checked = True
        SearchKbnChanged()
        ' Saved values are matched to list items by equality, and any value no longer in the list
        ' is skipped without notice.
        For Each s As String In ClsGloval.cust_bunrui
            If ckxlb_cust_bunrui.Items.Contains(s) Then
                Dim idx As Integer = ckxlb_cust_bunrui.Items.IndexOf(s)
                ckxlb_cust_bunrui.SetItemChecked(idx, True)
            End If
        Next

        ' The index is taken from ListPriority, not from the control's Items, so this depends on
        ' ListPriority holding the same entries in the same order as ckxlb_priority.
        For Each s In ClsGloval.priority
            If ListPriority.Contains(s) Then
                Dim idx As Integer = ListPriority.IndexOf(s)
                ckxlb_priority.SetItemChecked(idx, True)
            End If
        Next

        For Each s In ClsGloval.cust_bunrui2
            If ckxlb_cust_bunrui2.Items.Contains(s) Then
                Dim idx As Integer = ckxlb_cust_bunrui2.Items.IndexOf(s)
                ckxlb_cust_bunrui2.SetItemChecked(idx, True)
            End If
        Next


        ' The saved integer is cast without checking it; a value matching none of the cases leaves
        ' every date radio button unchanged, and DtKbnChanged keeps that DtKbn if no button is
        ' checked.
        DtKbn = CType(ClsGloval.dt_kbn, EnumDtKbn)
        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                rb_dt_nasi.Checked = True
            Case EnumDtKbn.Uke
                rb_uke_dt.Checked = True
            Case EnumDtKbn.Hassou
                rb_hassou_dt.Checked = True
        End Select
        ' Must run before the dates are restored, because the no-date branch resets both date text
        ' boxes and would wipe any value written earlier.
        DtKbnChanged()

        ' CDate(Nothing) is Date's default value, so only a date that was actually saved is shown.
        If ClsGloval.ukes <> CDate(Nothing) Then txt_dts_t.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")
        If ClsGloval.ukee <> CDate(Nothing) Then txt_dte_t.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")

        SyoKbn_t = CType(ClsGloval.syo_kbn, EnumSyoKbn)
        Select Case SyoKbn_t
            Case EnumSyoKbn.UnSelect
                rb_syo_nasi_t.Checked = True
            Case EnumSyoKbn.Syohin
                rb_syohin_t.Checked = True
            Case EnumSyoKbn.SyoBunrui
                rb_syo_bunrui_t.Checked = True
        End Select
        ' Shows the product or category list before its items are checked, in the same way as the
        ' date section.
        SyoKbnChanged_t()
        For Each s In ClsGloval.syohin_cd
            ' As with priority, the index from ListSyohin is used on ckxlb_syohin_t, so both must
            ' stay in the same order.
            If ListSyohin.Contains(s) Then
                Dim idx As Integer = ListSyohin.IndexOf(s)
                ckxlb_syohin_t.SetItemChecked(idx, True)
            End If
        Next
        For Each s In ClsGloval.hinsyu_cd
            If ListSyoBunrui.Contains(s) Then
                Dim idx As Integer = ListSyoBunrui.IndexOf(s)
                ckxlb_syo_bunrui_t.SetItemChecked(idx, True)
            End If
        Next
        '購入条件
        If ClsGloval.kaisu <> 0 Then txt_buy_su.Text = CStr(ClsGloval.kaisu)
        ' "#,###" adds thousands separators, so 1234567 shows as 1,234,567; zero is skipped so the
        ' field stays blank.
        If ClsGloval.kingaku <> 0 Then txt_buy_amount.Text = ClsGloval.kingaku.ToString("#,###")
        If ClsGloval.beforyear <> 0 Then txt_years.Text = CStr(ClsGloval.beforyear)
        ' When the value equals Nothing, which is zero for a numeric type, the combo box falls
        ' back to index 1 as its default.
        If ClsGloval.gskbn <> Nothing Then
            cbo_buy_kbn.SelectedIndex = ClsGloval.gskbn
        Else
            cbo_buy_kbn.SelectedIndex = 1
        End If
        If ClsGloval.gdt_kijun <> CDate(Nothing) Then txt_kijun.Text = ClsGloval.gdt_kijun.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Turns the three date radio buttons on or off together; suspending layout lets the group box
    ''' lay out once.
    ''' </summary>
    Private Sub ChangeDtEnabled(ByVal bln As Boolean)
        gb_dt.SuspendLayout()
        rb_dt_nasi.Enabled = bln
        rb_uke_dt.Enabled = bln
        rb_hassou_dt.Enabled = bln
        gb_dt.ResumeLayout(True)
    End Sub

    Private Sub ChangeSyoEnabled(ByVal bln As Boolean)
        gb_syo.SuspendLayout()
        rb_syo_nasi_t.Enabled = bln
        rb_syohin_t.Enabled = bln
        rb_syo_bunrui_t.Enabled = bln
        gb_syo.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Purchase-condition inputs span two group boxes, so both have their layout suspended and
    ''' resumed.
    ''' </summary>
    Private Sub ChangeBuyEnabled(ByVal bln As Boolean)
        gb_buy1.SuspendLayout()
        gb_buy2.SuspendLayout()
        txt_buy_su.Enabled = bln
        txt_buy_amount.Enabled = bln
        txt_years.Enabled = bln
        cbo_buy_kbn.Enabled = bln
        txt_kijun.Enabled = bln
        cb_calendar_kijun.Enabled = bln
        gb_buy1.ResumeLayout(True)
        gb_buy2.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Reads the checked radio buttons in a fixed order and falls back to All when none is checked;
    ''' the condition text is cleared on every call, so changing modes drops typed text.
    ''' </summary>
    Private Sub SearchKbnChanged()
        pnl_cust_joken.SuspendLayout()
        If rb_all.Checked Then
            SearchKbn = kihon.EnumCustSearch.All
        ElseIf rb_kana.Checked Then
            SearchKbn = kihon.EnumCustSearch.Kana
        ElseIf rb_name.Checked Then
            SearchKbn = kihon.EnumCustSearch.Name
        ElseIf rb_tel.Checked Then
            SearchKbn = kihon.EnumCustSearch.Tel
        ElseIf rb_add.Checked Then
            SearchKbn = kihon.EnumCustSearch.Add
        ElseIf rb_bunrui.Checked Then
            SearchKbn = kihon.EnumCustSearch.Bunrui
        ElseIf rb_memo.Checked Then
            SearchKbn = kihon.EnumCustSearch.Memo
        ElseIf rb_priority.Checked Then
            SearchKbn = kihon.EnumCustSearch.Priority
        ElseIf rb_bunrui2.Checked Then
            SearchKbn = kihon.EnumCustSearch.Bunrui2
        Else
            SearchKbn = kihon.EnumCustSearch.All
        End If
        txt_con.Text = ""
        ' Each mode shows one input at most. Kana sets the IME to half-width katakana, Tel turns
        ' the IME off, and Name, Address and Memo use hiragana, and focus then moves to the text
        ' box.
        Select Case SearchKbn
            Case kihon.EnumCustSearch.All
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
            Case kihon.EnumCustSearch.Kana
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()
            Case kihon.EnumCustSearch.Tel
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Disable
                txt_con.Select()
            Case kihon.EnumCustSearch.Name, kihon.EnumCustSearch.Add, kihon.EnumCustSearch.Memo
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case kihon.EnumCustSearch.Bunrui
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = True
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
            Case kihon.EnumCustSearch.Priority
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = True
                ckxlb_cust_bunrui2.Visible = False
            Case kihon.EnumCustSearch.Bunrui2
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = True
        End Select
        pnl_cust_joken.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' When no radio button is checked, DtKbn keeps its current value instead of being reset.
    ''' </summary>
    Private Sub DtKbnChanged()
        '日付区分から表示・非表示の切り分け
        gb_dt.SuspendLayout()
        If rb_dt_nasi.Checked Then
            DtKbn = EnumDtKbn.UnSelect
        ElseIf rb_uke_dt.Checked Then
            DtKbn = EnumDtKbn.Uke
        ElseIf rb_hassou_dt.Checked Then
            DtKbn = EnumDtKbn.Hassou
        End If
        Select Case DtKbn
            ' The hidden branch also clears both date texts so a stale range is not kept; any
            ' other value shows the range inputs and focuses the start date.
            Case 0
                txt_dts_t.ResetText()
                txt_dte_t.ResetText()
                txt_dts_t.Visible = False
                txt_dte_t.Visible = False
                cb_calendar_s_t.Visible = False
                cb_calendar_e_t.Visible = False
                lbl_dt_kara_t.Visible = False
            Case Else
                txt_dts_t.Visible = True
                txt_dte_t.Visible = True
                cb_calendar_s_t.Visible = True
                cb_calendar_e_t.Visible = True
                lbl_dt_kara_t.Visible = True
                txt_dts_t.Select()
        End Select
        gb_dt.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' When no product radio button is checked, SyoKbn_t and both lists' visibility stay as they
    ''' were.
    ''' </summary>
    Private Sub SyoKbnChanged_t()
        '商品区分から表示・非表示の切り分け
        If rb_syo_nasi_t.Checked Then
            SyoKbn_t = EnumSyoKbn.UnSelect
            ckxlb_syo_bunrui_t.Visible = False
            ckxlb_syohin_t.Visible = False
        ElseIf rb_syohin_t.Checked Then
            SyoKbn_t = EnumSyoKbn.Syohin
            ckxlb_syo_bunrui_t.Visible = False
            ckxlb_syohin_t.Visible = True
        ElseIf rb_syo_bunrui_t.Checked Then
            SyoKbn_t = EnumSyoKbn.SyoBunrui
            ckxlb_syo_bunrui_t.Visible = True
            ckxlb_syohin_t.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens a modeless calendar for each click. Text that parses as a date becomes the preselected
    ''' date, while blank or invalid text is ignored and the calendar uses its own default.
    ''' </summary>
    Private Sub cb_calendar_s_t_Click(sender As Object, e As EventArgs) Handles cb_calendar_s_t.Click
        Dim frm As cmn.Frm_Calendar = New cmn.Frm_Calendar
        If txt_dts_t.Text = "" Then
        Else
            Try
                frm.idt_selectDate = CDate(txt_dts_t.Text)
            Catch ex As Exception
            End Try

        End If
        ' Places the calendar 20 pixels below the text box's top-left corner, converted to screen
        ' coordinates.
        frm.Location = txt_dts_t.PointToScreen(New Point(0, 20))
        AddHandler frm.Click_day, AddressOf setdate_s_t
        frm.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim ofile As New OpenFileDialog
        ' The default extension is added when a name is typed without one; the filter offers both
        ' the older .xls and the newer .xlsx formats.
        ofile.DefaultExt = "xls"
        ofile.Filter = "エクセルファイル(97-2003)|*.xls|エクセルファイル(2007以上)|*.xlsx"
        If ofile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_filename.Text = ofile.FileName
        End If

    End Sub

    Private Sub setdate_s_t(ByVal dt As Date)
        txt_dts_t.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub txt_filename_TextChanged(sender As Object, e As EventArgs) Handles txt_filename.TextChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Settings are saved before the file check, so they persist even when the layout file is
    ''' missing. This path sets ib_preview to False and asks no confirmation.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Call ue_save()

        If My.Computer.FileSystem.FileExists(txt_filename.Text) = False Then
            MessageBox.Show("レイアウトのファイルが指定されていないか、見つかりません。")
            Exit Sub
        End If
        ib_preview = False
        Call ue_ok()
    End Sub

    Private Sub cb_calendar_e_t_Click(sender As Object, e As EventArgs) Handles cb_calendar_e_t.Click
        ' Same pattern as the start-date calendar, but it preselects and writes back the end date.
        Dim frm As cmn.Frm_Calendar = New cmn.Frm_Calendar
        If txt_dte_t.Text = "" Then
        Else
            Try
                frm.idt_selectDate = CDate(txt_dte_t.Text)
            Catch ex As Exception
            End Try

        End If
        frm.Location = txt_dte_t.PointToScreen(New Point(0, 20))
        AddHandler frm.Click_day, AddressOf setdate_e_t
        frm.Show()
    End Sub

    Private Sub setdate_e_t(ByVal dt As Date)
        txt_dte_t.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_calendar_kijun_Click(sender As Object, e As EventArgs) Handles cb_calendar_kijun.Click
        ' Same pattern again for the reference date used by the purchase conditions.
        Dim frm As cmn.Frm_Calendar = New cmn.Frm_Calendar
        If txt_kijun.Text = "" Then
        Else
            Try
                frm.idt_selectDate = CDate(txt_kijun.Text)
            Catch ex As Exception
            End Try

        End If
        frm.Location = txt_kijun.PointToScreen(New Point(0, 20))
        AddHandler frm.Click_day, AddressOf setdate_kijun
        frm.Show()
    End Sub

    Private Sub setdate_kijun(ByVal dt As Date)
        txt_kijun.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    'プロパティ設定
    Public Property CustEnabled() As Boolean
        Get
            ' Plain wrapper over the backing field, with no validation or side effects.
            CustEnabled = CustEnabled_
        End Get
        Set(ByVal value As Boolean)
            CustEnabled_ = value
        End Set
    End Property
    Public Property is_addwhere_t() As String
        Get
            is_addwhere_t = is_addwhere_t_
        End Get
        Set(ByVal value As String)
            is_addwhere_t_ = value
        End Set
    End Property


    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click

        Call ue_save()

        If My.Computer.FileSystem.FileExists(txt_filename.Text) = False Then
            MessageBox.Show("レイアウトのファイルが指定されていないか、見つかりません。")
            Exit Sub
        End If
        ' Button2 is the default button, so pressing Enter answers No and cancels the slow
        ' display.
        Dim ret As DialogResult = MessageBox.Show("表示するまでに時間がかかります。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ret = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ib_preview = True '20140410追加
        Call ue_ok()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Setting DialogResult to Cancel tells a caller that showed the form as a dialog that
        ' nothing was run.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub ue_save()
        ' All values go to the INI section "TYUMONFree" with commas removed, so "1,000" is stored
        ' as "1000"; the file name is written as typed.
        SetIniFile("TYUMONFree", "OneRow", txt_OneRow.Text.Replace(",", ""))
        SetIniFile("TYUMONFree", "TwoRow", txt_twoRow.Text.Replace(",", ""))

        SetIniFile("TYUMONFree", "OneSRow", txt_OneSRow.Text.Replace(",", ""))
        SetIniFile("TYUMONFree", "TwoSRow", txt_twoSrow.Text.Replace(",", ""))

        SetIniFile("TYUMONFree", "Rowsu", txt_RowSu.Text.Replace(",", ""))
        SetIniFile("TYUMONFree", "Footersu", txt_footer.Text.Replace(",", ""))
        SetIniFile("TYUMONFree", "FileName", txt_filename.Text)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Saves the settings only, without checking the file or producing output.
        Call ue_save()
    End Sub
End Class
