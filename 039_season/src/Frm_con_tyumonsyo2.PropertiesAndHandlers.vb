' Backs a search-condition dialog: it fills the second customer-category checklist from the
' database, restores previously saved conditions from ClsGloval into the controls, and shows or
' hides input controls to match whichever radio button is checked. SetData drives the restore and
' calls the visibility routines SearchKbnChanged, DtKbnChanged and SyoKbnChanged_t after checking
' radios, so those routines see the restored state. Each calendar button opens a non-modal
' Frm_Calendar whose Click_day event writes the picked date back into one text box. The public
' properties are plain wrappers over backing fields, through which the caller passes conditions in
' and reads them back. The margin button saves two print offsets to the INI file.
Imports cls
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class Frm_con_tyumonsyo2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 得意先分類2取得
    ''' </summary>
    Private Sub GetCustBunrui2()

        Dim sql As String
        Dim ds As New DataSet

        ' The company code has each single quote doubled before it goes into the literal, so a
        ' code like O'Neil becomes O''Neil and stays one string.
        sql = "Select cust_bunrui2 From m_cust_bunrui2 " & vbCrLf
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By searchcd, cust_bunrui2"
        ' On a failed query the checklist is left as it was and no error is raised here.
        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        Else
            Dim i As Integer = 0
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    ' Rows are appended in searchcd, cust_bunrui2 order without clearing the list
                    ' first. SetData can only check entries that are already loaded here, because
                    ' it matches by item text.
                    ckxlb_cust_bunrui2.Items.Add(BlankCheckValue(dr("cust_bunrui2"), TypeS.Str))
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens a popup calendar under the start-date box and writes the clicked day back through
    ''' setdate_s.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click

        Dim dfrom As New cmn.Frm_Calendar

        ' An empty box leaves the calendar on its own default date, and text that CDate cannot
        ' parse is silently ignored in the same way.
        If txt_dts.Text = "" Then

        Else
            Try
                dfrom.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception

            End Try

        End If


        ' Converts the box's client point (0, 20) to screen coordinates, so the popup sits about
        ' 20 pixels below the box's top-left corner.
        dfrom.Location = txt_dts.PointToScreen(New Point(0, 20))

        ' Each click creates a new calendar instance, and this handler is attached only to that
        ' instance.
        AddHandler dfrom.Click_day, AddressOf setdate_s

        ' Show is non-modal, so this handler returns at once and the date arrives later through
        ' the Click_day event.
        dfrom.Show()

    End Sub

    Private Sub setdate_s(ByVal dt As Date)

        ' In a custom format string "/" is the current culture's date separator, so the text
        ' matches the separator CDate expects when the box is read again.
        txt_dts.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same flow as cb_calendar_s_Click, but for the end-date box txt_dte, with setdate_e as the
    ''' callback.
    ''' </summary>
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click


        Dim dto As New cmn.Frm_Calendar

        If txt_dte.Text = "" Then

        Else
            Try
                dto.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception

            End Try

        End If

        dto.Location = txt_dte.PointToScreen(New Point(0, 20))

        AddHandler dto.Click_day, AddressOf setdate_e

        dto.Show()

    End Sub

    Private Sub setdate_e(ByVal dt As Date)

        txt_dte.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    '商品区分変更時
    Private Sub SyoKbnChanged()
        ' Exactly one of the three product inputs is shown per branch, and focus moves to it.
        ' Unlike SyoKbnChanged_t, this routine does not record the choice in a field.
        If rb_syo_nasi.Checked Then
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = False
            Panel3.Visible = False
            cb_ok.Select()
        ElseIf rb_syohin.Checked Then
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = True
            Panel3.Visible = False
            ckxlb_syohin.Select()
        ElseIf rb_syo_bunrui.Checked Then
            ckxlb_syo_bunrui.Visible = True
            ckxlb_syohin.Visible = False
            Panel3.Visible = False
            ckxlb_syo_bunrui.Select()
        Else
            ' Reached when none of the three product radios is checked; the range panel is shown
            ' instead and focus goes to its first code box.
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = False
            Panel3.Visible = True
            txt_syohin1.Select()
        End If
    End Sub

    ''' <summary>
    ''' Each property below just reads or writes its backing field, with no validation.
    ''' </summary>
    Public Property bln_syohin() As Boolean
        Get
            Return bln_syohin_
        End Get
        Set(ByVal Value As Boolean)
            bln_syohin_ = Value
        End Set
    End Property

    Public Property bln_suryo() As Boolean
        Get
            Return bln_suryo_
        End Get
        Set(ByVal Value As Boolean)
            bln_suryo_ = Value
        End Set
    End Property

    '伝票種類
    Public Property is_dentype() As String
        Get
            Return is_dentype_
        End Get
        Set(ByVal Value As String)
            is_dentype_ = Value
        End Set
    End Property

    Public Property SyoKbn() As EnumSyoKbn
        Get
            Return SyoKbn_
        End Get
        Set(ByVal Value As EnumSyoKbn)
            SyoKbn_ = Value
        End Set
    End Property

    '商品コード

    '商品

    Public Property is_syohin1() As String
        Get
            Return is_syohin1_
        End Get
        Set(ByVal Value As String)
            is_syohin1_ = Value
        End Set
    End Property

    Public Property is_syohin2() As String
        Get
            Return is_syohin2_
        End Get
        Set(ByVal Value As String)
            is_syohin2_ = Value
        End Set
    End Property

    Public Property is_syohin3() As String
        Get
            Return is_syohin3_
        End Get
        Set(ByVal Value As String)
            is_syohin3_ = Value
        End Set
    End Property

    Public Property is_addwhere() As String
        Get
            Return is_addwhere_
        End Get
        Set(ByVal Value As String)
            is_addwhere_ = Value
        End Set
    End Property

    Public Property is_addwhereVer2() As String
        Get
            Return is_addwhereVer2_
        End Get
        Set(ByVal Value As String)
            is_addwhereVer2_ = Value
        End Set
    End Property

    '商品コード Ver2
    Public Property syohin_cd() As List(Of String)
        Get
            Return syohin_cd_
        End Get
        Set(ByVal Value As List(Of String))
            ' Lists are reference types, so the getter returns the same list object the caller
            ' set, and later changes by either side are visible to both.
            syohin_cd_ = Value
        End Set
    End Property

    '品種コード Ver2
    Public Property hinsyu_cd() As List(Of String)
        Get
            Return hinsyu_cd_
        End Get
        Set(ByVal Value As List(Of String))
            hinsyu_cd_ = Value
        End Set
    End Property

    Public Property IniFlg() As Boolean
        Get
            Return IniFlg_
        End Get
        Set(ByVal Value As Boolean)
            IniFlg_ = Value
        End Set
    End Property

    Public Property dt_s() As String
        Get
            Return dt_s_
        End Get
        Set(ByVal Value As String)
            dt_s_ = Value
        End Set
    End Property


    Public Property dt_e() As String
        Get
            Return dt_e_
        End Get
        Set(ByVal Value As String)
            dt_e_ = Value
        End Set
    End Property

    Public Property biko1() As String
        Get
            Return biko1_
        End Get
        Set(ByVal Value As String)
            biko1_ = Value
        End Set
    End Property

    Public Property biko2() As String
        Get
            Return biko2_
        End Get
        Set(ByVal Value As String)
            biko2_ = Value
        End Set
    End Property

    Public Property dbiko1() As String
        Get
            Return dbiko1_
        End Get
        Set(ByVal Value As String)
            dbiko1_ = Value
        End Set
    End Property


    Public Property dbiko2() As String
        Get
            Return dbiko2_
        End Get
        Set(ByVal Value As String)
            dbiko2_ = Value
        End Set
    End Property


    Public Property dbiko3() As String
        Get
            Return dbiko3_
        End Get
        Set(ByVal Value As String)
            dbiko3_ = Value
        End Set
    End Property

    Public Property dbiko4() As String
        Get
            Return dbiko4_
        End Get
        Set(ByVal Value As String)
            dbiko4_ = Value
        End Set
    End Property


    Public Property dbiko5() As String
        Get
            Return dbiko5_
        End Get
        Set(ByVal Value As String)
            dbiko5_ = Value
        End Set
    End Property

    Public Property dbiko6() As String
        Get
            Return dbiko6_
        End Get
        Set(ByVal Value As String)
            dbiko6_ = Value
        End Set
    End Property

    Private Sub SetData()
        Dim fcd As String
        Dim n As Integer

        ' Customer search is always reset to "all" on restore. SearchKbnChanged then hides every
        ' customer input and clears txt_con.
        rb_all.Checked = True
        SearchKbnChanged()

        '得意先分類   
        For Each fcd In ClsGloval.cust_bunrui
            ' Saved codes that are not present in the checklist are skipped silently. Matching is
            ' by item text.
            If ckxlb_cust_bunrui.Items.Contains(fcd) = True Then
                n = ckxlb_cust_bunrui.Items.IndexOf(fcd)
                ckxlb_cust_bunrui.SetItemChecked(n, True)
            End If
        Next

        '得意先おまかせ   
        For Each fcd In ClsGloval.priority
            ' The index is taken from ListPriority but applied to ckxlb_priority, so the two must
            ' hold the same items in the same order. The same rule holds for ListSyohin with
            ' ckxlb_syohin_t and ListSyoBunrui with ckxlb_syo_bunrui_t.
            If ListPriority.Contains(fcd) = True Then
                n = ListPriority.IndexOf(fcd)
                ckxlb_priority.SetItemChecked(n, True)
            End If
        Next

        '得意先分類2        
        For Each fcd In ClsGloval.cust_bunrui2
            If ckxlb_cust_bunrui2.Items.Contains(fcd) = True Then
                n = ckxlb_cust_bunrui2.Items.IndexOf(fcd)
                ckxlb_cust_bunrui2.SetItemChecked(n, True)
            End If
        Next

        '日付区分      
        DtKbn = CInt(ClsGloval.dt_kbn)
        ' A saved value outside the three known kinds checks no radio, and DtKbnChanged then works
        ' from the radios' current state.
        Select Case DtKbn
            Case EnumDtKbn.UnSelect : rb_dt_nasi.Checked = True
            Case EnumDtKbn.Uke : rb_uke_dt.Checked = True
            Case EnumDtKbn.Hassou : rb_hassou_dt.Checked = True
        End Select
        ' The dates are written after DtKbnChanged, so the ResetText calls in its UnSelect branch
        ' cannot wipe them. Date.MinValue marks an unset date.
        DtKbnChanged()
        If ClsGloval.ukes <> Date.MinValue Then txt_dts_t.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")
        If ClsGloval.ukee <> Date.MinValue Then txt_dte_t.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")

        '商品区分          
        SyoKbn_t = CInt(ClsGloval.syo_kbn)
        ' Mirrors the date-kind restore: the radio is checked first, then SyoKbnChanged_t shows
        ' the matching checklist before its items are checked.
        Select Case SyoKbn_t
            Case EnumSyoKbn.UnSelect : rb_syo_nasi_t.Checked = True
            Case EnumSyoKbn.Syohin : rb_syohin_t.Checked = True
            Case EnumSyoKbn.SyoBunrui : rb_syo_bunrui_t.Checked = True
        End Select
        SyoKbnChanged_t()

        '商品コード      
        For Each fcd In ClsGloval.syohin_cd
            If ListSyohin.Contains(fcd) = True Then
                n = ListSyohin.IndexOf(fcd)
                ckxlb_syohin_t.SetItemChecked(n, True)
            End If
        Next        '品種コード          
        For Each fcd In ClsGloval.hinsyu_cd
            If ListSyoBunrui.Contains(fcd) = True Then
                n = ListSyoBunrui.IndexOf(fcd)
                ckxlb_syo_bunrui_t.SetItemChecked(n, True)
            End If
        Next        '回数          
        ' A zero count, amount or year is treated as unset and leaves the box untouched.
        If ClsGloval.kaisu <> 0 Then txt_buy_su.Text = ClsGloval.kaisu        '金額          
        ' "#,###" groups thousands, so 1234567 shows as 1,234,567.
        If ClsGloval.kingaku <> 0 Then txt_buy_amount.Text = ClsGloval.kingaku.ToString("#,###")        '前年度          
        If ClsGloval.beforyear <> 0 Then txt_years.Text = ClsGloval.beforyear        '△区分          
        ' gskbn is compared with Nothing, the default of its type. Any other value must convert to
        ' a valid index in cbo_buy_kbn, or setting SelectedIndex throws.
        If ClsGloval.gskbn <> Nothing Then
            cbo_buy_kbn.SelectedIndex = CInt(ClsGloval.gskbn)
        Else
            ' With nothing saved, the combo falls back to its second entry, index 1.
            cbo_buy_kbn.SelectedIndex = 1
        End If          '△日付          
        If ClsGloval.gdt_kijun <> Date.MinValue Then txt_kijun.Text = ClsGloval.gdt_kijun.ToString("yyyy/MM/dd")

    End Sub

    Private Sub ChangeDtEnabled(ByVal bln As Boolean)
        ' Suspending layout around the three Enabled changes lets the group box recalculate its
        ' layout once, at ResumeLayout(True).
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

    Private Sub ChangeBuyEnabled(ByVal bln As Boolean)
        ' Both purchase group boxes are suspended before any control changes and resumed together
        ' at the end.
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

    Private Sub SearchKbnChanged()
        pnl_cust_joken.SuspendLayout()
        ' The radio order fixes priority if more than one is checked, and "all" is the fallback
        ' when none is.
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
        ' The free-text condition is cleared on every switch. The checklists keep their check
        ' marks and are only hidden.
        txt_con.Text = ""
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
                ' Kana search switches the IME to half-width katakana, name, address and memo use
                ' hiragana, and telephone disables the IME entirely.
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()
            Case kihon.EnumCustSearch.Name, kihon.EnumCustSearch.Add, kihon.EnumCustSearch.Memo
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case kihon.EnumCustSearch.Tel
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Disable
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

    Private Sub DtKbnChanged()
        gb_dt.SuspendLayout()
        ' If no radio is checked, DtKbn keeps its previous value, and the Select below acts on
        ' that value.
        If rb_dt_nasi.Checked Then
            DtKbn = EnumDtKbn.UnSelect
        ElseIf rb_uke_dt.Checked Then
            DtKbn = EnumDtKbn.Uke
        ElseIf rb_hassou_dt.Checked Then
            DtKbn = EnumDtKbn.Hassou
        End If
        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                ' Clearing the texts before hiding them means a later read sees no range once "no
                ' date" is chosen.
                txt_dts_t.ResetText()
                txt_dte_t.ResetText()
                txt_dts_t.Visible = False
                txt_dte_t.Visible = False
                cb_calendar_s_t.Visible = False
                cb_calendar_e_t.Visible = False
                lbl_dt_kara_t.Visible = False
            ' Any kind other than UnSelect shows the whole range row and puts focus on the start
            ' date.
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
    Private Sub SyoKbnChanged_t()
        ' With none of the three radios checked, neither SyoKbn_t nor the checklists' visibility
        ' changes.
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
    ''' Same popup flow as cb_calendar_s_Click, here for the start box of the range restored by
    ''' SetData.
    ''' </summary>
    Private Sub cb_calendar_s_t_Click(sender As Object, e As EventArgs) Handles cb_calendar_s_t.Click

        Dim dfrom As New cmn.Frm_Calendar

        If txt_dts_t.Text = "" Then

        Else
            Try
                dfrom.idt_selectDate = CDate(txt_dts_t.Text)
            Catch ex As Exception

            End Try

        End If

        dfrom.Location = txt_dts_t.PointToScreen(New Point(0, 20))

        AddHandler dfrom.Click_day, AddressOf setdate_s_t

        dfrom.Show()

    End Sub

    Private Sub setdate_s_t(ByVal dt As Date)

        txt_dts_t.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same popup flow, for the end box txt_dte_t, with setdate_e_t as the callback.
    ''' </summary>
    Private Sub cb_calendar_e_t_Click(sender As Object, e As EventArgs) Handles cb_calendar_e_t.Click

        Dim dto As New cmn.Frm_Calendar

        If txt_dte_t.Text = "" Then

        Else
            Try
                dto.idt_selectDate = CDate(txt_dte_t.Text)
            Catch ex As Exception

            End Try

        End If

        dto.Location = txt_dte_t.PointToScreen(New Point(0, 20))

        AddHandler dto.Click_day, AddressOf setdate_e_t

        dto.Show()

    End Sub

    Private Sub setdate_e_t(ByVal dt As Date)

        txt_dte_t.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same popup flow, for the base-date box txt_kijun used by the purchase conditions.
    ''' </summary>
    Private Sub cb_calendar_kijun_Click(sender As Object, e As EventArgs) Handles cb_calendar_kijun.Click

        Dim dfrom As New cmn.Frm_Calendar

        If txt_kijun.Text = "" Then

        Else
            Try
                dfrom.idt_selectDate = CDate(txt_kijun.Text)
            Catch ex As Exception

            End Try

        End If

        dfrom.Location = txt_kijun.PointToScreen(New Point(0, 20))

        AddHandler dfrom.Click_day, AddressOf setdate_kijun

        dfrom.Show()

    End Sub

    Private Sub setdate_kijun(ByVal dt As Date)

        txt_kijun.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    Public Property CustEnabled() As Boolean
        Get
            Return CustEnabled_
        End Get
        Set(ByVal Value As Boolean)
            CustEnabled_ = Value
        End Set
    End Property

    Public Property is_addwhere_t() As String
        Get
            Return is_addwhere_t_
        End Get
        Set(ByVal Value As String)
            is_addwhere_t_ = Value
        End Set
    End Property

    '優先順位()

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' A caller that opened the form with ShowDialog receives Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Commas are stripped before saving, so a margin typed as "1,200" is stored as "1200"
        ' under section TYUMON.
        SetIniFile("TYUMON", "CULEFT", txt_leftmargin.Text.Replace(",", ""))
        SetIniFile("TYUMON", "CUTOP", txt_topmargin.Text.Replace(",", ""))

    End Sub
End Class
