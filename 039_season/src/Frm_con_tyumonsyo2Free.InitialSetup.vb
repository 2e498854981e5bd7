' Prepares a selection-conditions form with three jobs. It sets visibility from the document type,
' attaches conKeyPress to the KeyPress event of input controls in each panel, and fills checked
' list boxes from company-filtered master tables. It can also restore earlier choices passed in
' through the public properties. InitialSetup runs first and ends by calling InitialSetupTodoke,
' which wires the second set of panels, loads the customer-category and priority lists, hooks the
' radio-button change handlers and finally calls SetData. The properties are read once during
' InitialSetup, so a caller must set them before it runs. ListSyohin, ListSyoBunrui and
' ListPriority hold codes in the same order as the names added to their list boxes, so one index
' addresses both.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports season.Mod_variable


Partial Public Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the form's starting state, in this order: layout by type, key handlers, default
    ''' dates, list contents, restored selections, then the global date override.
    ''' </summary>
    Private Sub InitialSetup()

        ' Layout is paused so the visibility switches below are applied in one pass by
        ' ResumeLayout(True).
        Me.SuspendLayout()

        ' Only type "981" shows tp_yohaku and reads saved values from the ini file. Every other
        ' type hides that tab, while tp1 is shown in both branches.
        If is_dentype = "981" Then

            ' ‘I‘ğ—“
            tp_yohaku.Visible = True
            tp1.Visible = True

            Try
                ' Each key of section TYUMONFree is read with its text box passed in. If any read
                ' throws, the reads after it are skipped and the exception is swallowed by the
                ' empty Catch.
                GetIniFile("TYUMONFree", "OneRow", txt_OneRow.Text)
                GetIniFile("TYUMONFree", "TwoRow", txt_twoRow.Text)
                GetIniFile("TYUMONFree", "OneSRow", txt_OneSRow.Text)
                GetIniFile("TYUMONFree", "TwoSRow", txt_twoSrow.Text)
                GetIniFile("TYUMONFree", "Rowsu", txt_RowSu.Text)
                GetIniFile("TYUMONFree", "Footersu", txt_footer.Text)
                GetIniFile("TYUMONFree", "FileName", txt_filename.Text)

            Catch ex As Exception

            End Try

            ' In "981" mode the controls in GroupBox1 and GroupBox3 stay visible but cannot be
            ' used.
            GroupBox1.Enabled = False
            GroupBox3.Enabled = False
        Else
            ' ‘I‘ğ‘‚¢‚½‚µ
            tp_yohaku.Visible = False
            tp1.Visible = True
        End If

        Me.ResumeLayout(True)

        ' The category list and Panel3 are moved onto the product list's position, so the three
        ' share one spot and SyoKbnChanged decides which is visible.
        ckxlb_syo_bunrui.Location = ckxlb_syohin.Location
        Panel3.Location = ckxlb_syohin.Location

        Dim ControlObj As Object

        ' Controls are matched by their exact runtime type name, so a control of a derived class
        ' with another name gets no handler. Only CheckBoxes are hooked in this group.
        For Each ControlObj In Me.GroupBox1.Controls
            Select Case ControlObj.GetType.Name
                Case "CheckBox"
                    AddHandler CType(ControlObj, CheckBox).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        ' Here ExTextBox is cast to TextBox, which requires ExTextBox to derive from TextBox. A
        ' plain TextBox would not match the name "ExTextBox" and stays unhooked.
        For Each ControlObj In Me.GroupBox2.Controls
            Select Case ControlObj.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "CheckedListBox"
                    AddHandler CType(ControlObj, CheckedListBox).KeyPress, AddressOf Me.conKeyPress

                Case Else

            End Select
        Next

        ' In GroupBox3 only RadioButtons get the key handler.
        For Each ControlObj In Me.GroupBox3.Controls
            Select Case ControlObj.GetType.Name
                Case "RadioButton"
                    AddHandler CType(ControlObj, RadioButton).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        ' Panel3 holds the free-text product fields; its ExTextBoxes get the key handler.
        For Each ControlObj In Me.Panel3.Controls
            Select Case ControlObj.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        ' tp_yohaku's text boxes are hooked even when the tab is hidden, so they respond once it
        ' is shown.
        For Each ControlObj In Me.tp_yohaku.Controls
            Select Case ControlObj.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        ' ‘I‘ğ“ú•t
        If ClsGloval.gdt_season = Nothing Then
            ' Comparing a Date with Nothing tests for the default Date value, so an unset
            ' gdt_season gives this fixed start date.
            txt_dts.Text = "2005/04/01"
        Else
            txt_dts.Text = ClsGloval.gdt_season.ToString("yyyy/MM/dd")
        End If
        ' The end date always starts as today, for example "2024/03/15" in yyyy/MM/dd form.
        txt_dte.Text = Date.Today.ToString("yyyy/MM/dd")

        '¤•iˆê——Ø½İ
        GetSyohin()
        'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
        GetSyoBunrui()
        ' The handlers are attached after both lists are filled and before the restore block, so
        ' setting a radio button's Checked state below fires SyoKbnChanged.
        AddHandler Me.rb_syo_nasi.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler Me.rb_syohin.CheckedChanged, AddressOf SyoKbnChanged
        'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
        AddHandler Me.rb_syo_bunrui.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler Me.rb_syo_kotei.CheckedChanged, AddressOf SyoKbnChanged

        '’¸‚«‘I‘ğğÎŞ°¼Şİ
        If Me.IniFlg Then

            ' When IniFlg is True the earlier conditions are restored, overwriting the default
            ' dates just set. dt_s and dt_e are copied as text without any date check.
            chk_syohin.Checked = bln_syohin
            chk_suryo.Checked = bln_suryo
            txt_dts.Text = Me.dt_s
            txt_dte.Text = Me.dt_e

            '°Ìß¸Ş‚М§Œä
            Select Case Me.SyoKbn
                ' Each EnumSyoKbn value maps to exactly one radio button. A value outside these
                ' four checks none, which leaves the defaults from the designer.
                Case EnumSyoKbn.UnSelect
                    rb_syo_nasi.Checked = True
                Case EnumSyoKbn.Syohin
                    rb_syohin.Checked = True
                Case EnumSyoKbn.SyoBunrui
                    rb_syo_bunrui.Checked = True
                Case EnumSyoKbn.Kotei
                    rb_syo_kotei.Checked = True
            End Select


            Dim ls As String
            Dim idx As Integer
            ' syohin_cd must not be Nothing here, since For Each over Nothing throws. Each saved
            ' code is looked up in ListSyohin, and the list-box item at the same index is checked.
            ' For example, with ListSyohin = {"A01","A02","B10"} and saved {"B10","Z99"}, item 2
            ' is checked and "Z99" is skipped.
            For Each ls In syohin_cd
                '¤•iˆê——`ª_Where€¸Ú²Ìß¸‚̐ݒ
                If Me.ListSyohin.Contains(ls) Then
                    idx = Me.ListSyohin.IndexOf(ls)
                    ckxlb_syohin.SetItemChecked(idx, True)
                End If
            Next
            'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
            For Each ls In hinsyu_cd
                '¤•iˆê——`ª_Where€¸Ú²Ìß¸‚̐ݒ
                If Me.ListSyoBunrui.Contains(ls) Then
                    ' Category codes are restored the same way, relying on GetSyoBunrui having
                    ' added codes and names in the same order. hinsyu_cd must not be Nothing
                    ' either.
                    idx = Me.ListSyoBunrui.IndexOf(ls)
                    Me.ckxlb_syo_bunrui.SetItemChecked(idx, True)
                End If
            Next
            'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
            Me.txt_syohin1.Text = Me.is_syohin1
            ' The three free-text product fields are restored as plain strings, with no lookup.
            Me.txt_syohin2.Text = Me.is_syohin2
            Me.txt_syohin3.Text = Me.is_syohin3

        Else
            ' ‰Šú²İ½

        End If

        '°Ìß¸Ş‚М§Œä
        SyoKbnChanged()

        'ş0731_2‘å^ŒšŠ÷ŠÕŽ®X•s—v
        If is_dentype = "994" Then
            ' For type "994" the product checkbox gets a different caption and the quantity
            ' checkbox is hidden. Its Checked value still keeps whatever was set above.
            chk_syohin.Text = "商品および単価を表示しない"
            chk_suryo.Visible = False
        End If
        'ş,ş0812_1Œğú‘Ì”ñ•\¦‚ÌXV
        '‘‚Ì”’è„‚è‰º‚è‚ÌÅŒã‚Ìº°ÄŞ°x•”•ª‚µ‚Î‚æ‚¦‚¤‚Å‚µ‚½
        'üŒğú‘Ì”ñ•\¦‚ÌXVŠmŒÀŸ—Ì—pœee‚µ‚Ü‚·B
        '¸‚«–ß‚µ
        If ClsGloval.ukes <> Nothing Then
            ' ukes and ukee, when set, override both the default and the restored dates, because
            ' these assignments come last.
            txt_dts.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")
        End If
        If ClsGloval.ukee <> Nothing Then
            txt_dte.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")
        End If
        '¤•iğŒƒuƒ‹[ƒv‚É‘JˆÚ
        chk_syohin.Select()


        ' Runs after the product setup, so the second group's handlers and data load come last.
        Me.InitialSetupTodoke()

    End Sub

    ''' <summary>
    ''' Wires the second set of panels, fills the customer-category and priority lists, attaches
    ''' change handlers to their radio buttons, then hands over to SetData.
    ''' </summary>
    Private Sub InitialSetupTodoke()

        ' The date-kind radio button for this choice appears only when the unit setting Hassou is
        ' True.
        rb_hassou_dt.Visible = ClsGloval.ClsUnit.Hassou

        Dim ControlObj As Object


        ' Panel4 hooks both CheckBoxes and ExTextBoxes; the later panels each hook only the types
        ' listed in their Select Case.
        For Each ControlObj In Me.Panel4.Controls
            Select Case ControlObj.GetType.Name
                Case "CheckBox"
                    AddHandler CType(ControlObj, CheckBox).KeyPress, AddressOf Me.conKeyPress
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        For Each ControlObj In Me.pnl_cust_joken.Controls
            Select Case ControlObj.GetType.Name
                Case "RadioButton"
                    AddHandler CType(ControlObj, RadioButton).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        For Each ControlObj In Me.gb_dt.Controls
            Select Case ControlObj.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "RadioButton"
                    AddHandler CType(ControlObj, RadioButton).KeyPress, AddressOf Me.conKeyPress

                Case Else

            End Select
        Next

        For Each ControlObj In Me.gb_syo.Controls
            Select Case ControlObj.GetType.Name
                Case "RadioButton"
                    AddHandler CType(ControlObj, RadioButton).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        For Each ControlObj In Me.gb_buy1.Controls
            Select Case ControlObj.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next

        For Each ControlObj In Me.gb_buy2.Controls
            Select Case ControlObj.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ControlObj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "ComboBox"
                    AddHandler CType(ControlObj, ComboBox).KeyPress, AddressOf Me.conKeyPress
                Case Else

            End Select
        Next


        '‚®ƒeƒXƒg

        GetCustBunrui()
        ' These three loaders each return quietly on a query failure, leaving their list empty, so
        ' the form still opens.
        GetPriority()
        GetCustBunrui2()

        ' Every search-kind radio button shares SearchKbnChanged, including rb_priority and
        ' rb_bunrui2 further down.
        AddHandler Me.rb_all.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_kana.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_name.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_tel.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_add.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_bunrui.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_memo.CheckedChanged, AddressOf SearchKbnChanged

        ' CheckedChanged fires for both the button being unchecked and the one being checked, so
        ' DtKbnChanged runs twice per switch.
        AddHandler Me.rb_dt_nasi.CheckedChanged, AddressOf DtKbnChanged
        AddHandler Me.rb_uke_dt.CheckedChanged, AddressOf DtKbnChanged
        AddHandler Me.rb_hassou_dt.CheckedChanged, AddressOf DtKbnChanged

        '–ü—“[•iˆê——

        AddHandler Me.rb_syo_nasi_t.CheckedChanged, AddressOf SyoKbnChanged_t
        ' The _t product buttons use their own handler and do not share SyoKbnChanged with the
        ' first group.
        AddHandler Me.rb_syohin_t.CheckedChanged, AddressOf SyoKbnChanged_t
        AddHandler Me.rb_syo_bunrui_t.CheckedChanged, AddressOf SyoKbnChanged_t

        AddHandler Me.rb_priority.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_bunrui2.CheckedChanged, AddressOf SearchKbnChanged
        ' SetData runs after all handlers are attached, so any Checked change it makes goes
        ' through these handlers.
        SetData()

    End Sub

    '¤•iˆê——Ø½İ
    Private Sub GetSyohin()
        Dim sql As String
        Dim ds As New DataSet
        Dim row As System.Data.DataRow
        Dim idx As Integer = 0

        ' The company code is embedded as a literal with each single quote doubled, and rows come
        ' back sorted by syohin_cd.
        sql = "Select syohin_cd, syohin_name From m_syohin " & vbNewLine
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By syohin_cd"
        If Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If

        ' SelectedIndex is set only when rows exist, since index 0 on an empty list would throw.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each row In ds.Tables(0).Rows
                ' One row supplies the code to ListSyohin and the name to both list boxes, keeping
                ' all three index-aligned. ckxlb_syohin_t has no code list of its own and shares
                ' ListSyohin's indices.
                Me.ListSyohin.Add(cmn.cmnModule.BlankCheckValue(row("syohin_cd"), TypeS.Str))
                ckxlb_syohin.Items.Add(BlankCheckValue(row("syohin_name"), TypeS.Str), False)
                ckxlb_syohin_t.Items.Add(BlankCheckValue(row("syohin_name"), TypeS.Str), False)
            Next
            ckxlb_syohin.SelectedIndex = 0
            ckxlb_syohin_t.SelectedIndex = 0
        End If

    End Sub
    'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
    Private Sub GetSyoBunrui()
        Dim sql As String
        Dim ds As New DataSet
        Dim row As System.Data.DataRow
        Dim idx As Integer = 0

        ' Same pattern as GetSyohin, for the category master sorted by hinsyu_cd. Its codes fill
        ' ListSyoBunrui in step with both category list boxes.
        sql = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbNewLine
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By hinsyu_cd"
        If Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each row In ds.Tables(0).Rows
                Me.ListSyoBunrui.Add(cmn.cmnModule.BlankCheckValue(row("hinsyu_cd"), TypeS.Str))
                Me.ckxlb_syo_bunrui.Items.Add(BlankCheckValue(row("hinsyu_name"), TypeS.Str), False)
                Me.ckxlb_syo_bunrui_t.Items.Add(BlankCheckValue(row("hinsyu_name"), TypeS.Str), False)
            Next
            Me.ckxlb_syo_bunrui.SelectedIndex = 0
            ckxlb_syo_bunrui_t.SelectedIndex = 0
        End If

    End Sub
    'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
    Private Sub GetCustBunrui()
        Dim sql As String
        Dim ds As New DataSet
        Dim row As System.Data.DataRow
        Dim idx As Integer = 0


        ' Only the category text is loaded, sorted by searchcd and then by name. No code list is
        ' kept, so a checked item is identified by its text.
        sql = "Select cust_bunrui From m_cust_bunrui " & vbNewLine
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By searchcd, cust_bunrui"
        If Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each row In ds.Tables(0).Rows
                ckxlb_cust_bunrui.Items.Add(BlankCheckValue(row("cust_bunrui"), TypeS.Str), False)
            Next
        End If


    End Sub


    '—Dæ“x
    Private Sub GetPriority()
        Dim sql As String
        Dim ds As New DataSet
        Dim row As System.Data.DataRow
        Dim idx As Integer = 0

        ' ListPriority gets the codes in the same order as the names in ckxlb_priority, so a
        ' checked index maps directly to a priority_cd.
        sql = "Select priority_cd, priority_name From m_priority " & vbNewLine
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By priority_cd"
        If Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each row In ds.Tables(0).Rows
                Me.ListPriority.Add(cmn.cmnModule.BlankCheckValue(row("priority_cd"), TypeS.Str))
                ckxlb_priority.Items.Add(BlankCheckValue(row("priority_name"), TypeS.Str), False)
            Next
        End If

    End Sub

    Private Sub GetCustBunrui2()
        Dim sql As String
        Dim ds As New DataSet
        Dim row As System.Data.DataRow
        Dim idx As Integer = 0

        ' Loaded like GetCustBunrui, with text only and the same two-key sort.
        sql = "Select cust_bunrui2 From m_cust_bunrui2 " & vbNewLine
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By searchcd, cust_bunrui2"
        If Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each row In ds.Tables(0).Rows
                ckxlb_cust_bunrui2.Items.Add(BlankCheckValue(row("cust_bunrui2"), TypeS.Str), False)
            Next
        End If


    End Sub

    ' ‘I‘ğ“ú
    Private Sub cb_calendar_s_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_calendar_s.Click

        ' A new calendar window is made on each click, so repeated clicks can open several.
        Dim Frm_Calendar As New cmn.Frm_Calendar

        ' A non-empty date that CDate cannot parse is ignored, and the calendar opens on its own
        ' default date.
        If txt_dts.Text = "" Then
        Else
            Try
                Frm_Calendar.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception

            End Try
        End If

        ' The calendar is placed 20 pixels below the text box's top-left corner, in screen
        ' coordinates.
        Frm_Calendar.Location = txt_dts.PointToScreen(New System.Drawing.Point(0, 20))
        ' The form is shown modelessly, and the chosen day comes back through Click_day into
        ' setdate_s.
        AddHandler Frm_Calendar.Click_day, AddressOf setdate_s
        Frm_Calendar.Show()
    End Sub

    Private Sub setdate_s(ByVal dt As Date)
        ' Written in the same yyyy/MM/dd format used for the defaults above.
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ' ‘I‘ğ“úI
    Private Sub cb_calendar_e_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_calendar_e.Click

        ' Same flow as the start-date button, but aimed at txt_dte and returning through
        ' setdate_e.
        Dim Frm_Calendar As New cmn.Frm_Calendar

        If txt_dte.Text = "" Then
        Else
            Try
                Frm_Calendar.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception

            End Try
        End If

        Frm_Calendar.Location = txt_dte.PointToScreen(New System.Drawing.Point(0, 20))
        AddHandler Frm_Calendar.Click_day, AddressOf setdate_e
        Frm_Calendar.Show()
    End Sub

    Private Sub setdate_e(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Shows at most one of the product list, the category list or Panel3, and moves focus to
    ''' match. It reads only the current Checked states, so repeated calls from CheckedChanged give
    ''' the same layout.
    ''' </summary>
    Private Sub SyoKbnChanged()
        '°Ìß¸Ş‚М§Œä
        If Me.rb_syo_nasi.Checked Then
            Me.ckxlb_syo_bunrui.Visible = False
            Me.ckxlb_syohin.Visible = False
            Me.Panel3.Visible = False
            ' ŒŸõğŒ‚Ö“]‹L
            Me.cb_ok.Select()
        ElseIf Me.rb_syohin.Checked Then
            Me.ckxlb_syo_bunrui.Visible = False
            Me.ckxlb_syohin.Visible = True
            Me.Panel3.Visible = False
            ' ŒŸõğŒ‚Ö“]‹L
            Me.ckxlb_syohin.Select()
        ElseIf Me.rb_syo_bunrui.Checked Then
            Me.ckxlb_syo_bunrui.Visible = True
            Me.ckxlb_syohin.Visible = False
            Me.Panel3.Visible = False
            ' ŒŸõğŒ‚Ö“]‹L
            Me.ckxlb_syo_bunrui.Select()
        Else
            ' Reached for rb_syo_kotei and also when no button is checked. Panel3 is shown and
            ' focus goes to the first free-text field.
            Me.ckxlb_syo_bunrui.Visible = False
            Me.ckxlb_syohin.Visible = False
            Me.Panel3.Visible = True
            ' ŒŸõğŒ‚Ö“]‹L
            Me.txt_syohin1.Select()
        End If

    End Sub

    ' ¤•i•\¦²İ½
    Public Property bln_syohin() As Boolean
        Get
            ' Read by InitialSetup only when IniFlg is True, and copied into chk_syohin.
            Return Me.bln_syohin_
        End Get
        Set(ByVal Value As Boolean)
            Me.bln_syohin_ = Value
        End Set
    End Property

    ' P‰¿•\¦²İ½
    Public Property bln_suryo() As Boolean
        Get
            Return Me.bln_suryo_
        End Get
        Set(ByVal Value As Boolean)
            Me.bln_suryo_ = Value
        End Set
    End Property

    ' “`³ÀÎİÌ§²Ñ(925.926)
    Public Property is_dentype() As String
        Get
            ' InitialSetup compares this text with "981" and "994". Any other value takes the
            ' default layout.
            Return Me.is_dentype_
        End Get
        Set(ByVal Value As String)
            Me.is_dentype_ = Value
        End Set
    End Property

    ' ¤•iˆê——`ª
    Public Property SyoKbn() As EnumSyoKbn
        Get
            ' Picks which radio button InitialSetup checks when restoring.
            Return SyoKbn_
        End Get
        Set(ByVal Value As EnumSyoKbn)
            SyoKbn_ = Value
        End Set
    End Property

    ' ¤•iˆê——ÆŝÄ1
    Public Property is_syohin1() As String
        Get
            Return Me.is_syohin1_
        End Get
        Set(ByVal Value As String)
            Me.is_syohin1_ = Value
        End Set
    End Property

    ' ¤•iˆê——ÆŝÄ2
    Public Property is_syohin2() As String
        Get
            Return Me.is_syohin2_
        End Get
        Set(ByVal Value As String)
            Me.is_syohin2_ = Value
        End Set
    End Property

    ' ¤•iˆê——ÆŝÄ3
    Public Property is_syohin3() As String
        Get
            Return Me.is_syohin3_
        End Get
        Set(ByVal Value As String)
            Me.is_syohin3_ = Value
        End Set
    End Property

    ' ’Úli[Free]‚Ìè‘±ÌŞ×¸Ş (@Selectˆ—‰½‘‚«Š·‚¦Šp‚É‚¢‚ê‚é)
    Public Property is_addwhere() As String
        Get
            Return is_addwhere_
        End Get
        Set(ByVal Value As String)
            is_addwhere_ = Value
        End Set
    End Property

    ' ‚³‚ç‚É’Úli[Free]‚Ìè‘±ÌŞ×¸Ş (@Selectˆ—‰½‘‚«Š·‚¦Šp‚É‚¢‚ê‚é)
    Public Property is_addwhereVer2() As String
        Get
            Return is_addwhereVer2_
        End Get
        Set(ByVal Value As String)
            is_addwhereVer2_ = Value
        End Set
    End Property

    ' ¤•iˆê——Ø½Ä‚Å‘I‘ğÏİÌ¸Ş‚³‚ê‚½ÏİÌ¸Ş²İÃ¸Ş
    Public Property syohin_cd() As List(Of String)
        Get
            ' Codes checked earlier, matched against ListSyohin during restore. It must hold a
            ' list whenever IniFlg is True.
            Return syohin_cd_
        End Get
        Set(ByVal Value As List(Of String))
            syohin_cd_ = Value
        End Set
    End Property

    'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//
    ' ¤•iˆê——Ø½Ä‚Å‘I‘ğÏİÌ¸Ş‚³‚ê‚½ÏİÌ¸Ş²İÃ¸Ş
    Public Property hinsyu_cd() As List(Of String)
        Get
            ' Category codes checked earlier, matched against ListSyoBunrui during restore. It
            ' must not be Nothing when IniFlg is True.
            Return hinsyu_cd_
        End Get
        Set(ByVal Value As List(Of String))
            hinsyu_cd_ = Value
        End Set
    End Property
    'i•ŞÚ—Ûİ//*** ’Ç‰Á by 2011.01.23 ***//


    ' ’¸‚«‘I‘ğóÀİİ½
    Public Property IniFlg() As Boolean
        Get
            ' Must be set before InitialSetup runs. True makes it apply the stored properties over
            ' the defaults.
            Return Me.IniFlg_
        End Get
        Set(ByVal Value As Boolean)
            Me.IniFlg_ = Value
        End Set
    End Property

    ' ‘I‘ğ“úŠJnùÆ°Ñ
    Public Property dt_s() As String
        Get
            ' A date as text, copied unparsed into txt_dts. ukes still replaces it later when set.
            Return Me.dt_s_
        End Get
        Set(ByVal Value As String)
            Me.dt_s_ = Value
        End Set
    End Property

    ' ‘I‘ğ“úIíÆ°Ñ
    Public Property dt_e() As String
        Get
            ' A date as text, copied unparsed into txt_dte. ukee still replaces it later when set.
            Return Me.dt_e_
        End Get
        Set(ByVal Value As String)
            Me.dt_e_ = Value
        End Set
    End Property

    ' •¸Ş1
    Public Property biko1() As String
        Get
            Return Me.biko1_
        End Get
        Set(ByVal Value As String)
            Me.biko1_ = Value
        End Set
    End Property

    ' •¸Ş2
    Public Property biko2() As String
        Get
            Return Me.biko2_
        End Get
        Set(ByVal Value As String)
            Me.biko2_ = Value
        End Set
    End Property

    ' “`•[¼Ş1
    Public Property dbiko1() As String
        Get
            ' dbiko1 through dbiko6 each store a string in their own backing field without any
            ' check.
            Return Me.dbiko1_
        End Get
        Set(ByVal Value As String)
            Me.dbiko1_ = Value
        End Set
    End Property

    ' “`•[¼Ş2
    Public Property dbiko2() As String
        Get
            Return Me.dbiko2_
        End Get
        Set(ByVal Value As String)
            Me.dbiko2_ = Value
        End Set
    End Property

    ' “`•[¼Ş3
    Public Property dbiko3() As String
        Get
            Return Me.dbiko3_
        End Get
        Set(ByVal Value As String)
            Me.dbiko3_ = Value
        End Set
    End Property

    ' “`•[¼Ş4
    Public Property dbiko4() As String
        Get
            Return Me.dbiko4_
        End Get
        Set(ByVal Value As String)
            Me.dbiko4_ = Value
        End Set
    End Property

    ' “`•[¼Ş5
    Public Property dbiko5() As String
        Get
            Return Me.dbiko5_
        End Get
        Set(ByVal Value As String)
            Me.dbiko5_ = Value
        End Set
    End Property

    ' “`•[¼Ş6
    Public Property dbiko6() As String
        Get
            Return Me.dbiko6_
        End Get
        Set(ByVal Value As String)
            Me.dbiko6_ = Value
        End Set
    End Property
End Class
