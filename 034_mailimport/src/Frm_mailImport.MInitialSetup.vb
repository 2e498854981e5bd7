' Sets up the mail import search screen and reacts to its condition controls. M_InitialSetup
' colors the selection of both spread grids, seeds the year, month and date fields with today,
' fills four lookup combo boxes from company-scoped tables, and restores a condition button from
' the ini key TYUMONSYO/searchflg. It then hides grid columns, attaches the KeyPress and
' CheckedChanged handlers, runs the two queries and builds the headers. Each combo fill keeps a
' parallel list whose index i holds the code for combo item i, with a blank entry at index 0. The
' customer-kind buttons set is_custkbn and pick which condition buttons RbVisible shows. The
' condition buttons set is_conkbn from their names, and ChangeCondition turns that into the
' visible inputs through ChangeVisible.
Imports cls
Imports cmn
Imports cmn.FileFunction
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports KogutiPrint
Imports print
Imports sys = System.Runtime.InteropServices.Marshal
Imports FarPoint.Win.Spread

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form

    Implements cls.If_plugin

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    Private Sub M_InitialSetup()

        '選択セルカラー
        Call cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' Both grids get the colors fetched just above, so selected cells look the same in
        ' fps_list and fps_printsu.
        With Me.fps_list
            .SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
            .SelectionBackColor = gs_selectbackcolor
            .SelectionForeColor = gs_selectforecolor
        End With
        With Me.fps_printsu
            .SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
            .SelectionBackColor = gs_selectbackcolor
            .SelectionForeColor = gs_selectforecolor
        End With

        Call EnterKeyOff()

        '列条件を設定
        ColumnConditionSet()

        '年,月の初期値をセット
        mtb_y.Text = Date.Today.Year.ToString
        ' The month is zero-padded, so March gives "03". The end month starts equal to the start
        ' month, so the default range is just the current month.
        mtb_ms.Text = Date.Today.Month.ToString("00")
        mtb_me.Text = mtb_ms.Text

        '受付日の初期値をセット
        dtp_s.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")

        '日付範囲指定の初期値をセット
        dtp_hidukes.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        '適用検索
        GetTekiyo()
        '伝票種類検索
        GetDentype()
        '商品コンボボックスをセット
        GetSyohin()
        '商品分類コンボボックスセット
        GetSyohin_bun()
        '状況区分指定（初期表示時「全て」Checked）
        ChangeCondition("")

        ' Any value other than "1", "2" or "3" matches no case, so the cleared state from
        ' ChangeCondition("") above stays.
        Dim kbn As String = "0"

        '状況区分ボタンセット
        Call cmnModule.GetIniFile("TYUMONSYO", "searchflg", kbn)
        ' Ini value 1 selects rb5 and condition "5", 2 selects rb1 and "1", and 3 selects rb6 and
        ' "6". RbCheckedChange is not attached yet, so is_conkbn and ChangeCondition are set here
        ' by hand.
        Select Case kbn
            Case "1"
                rb5.Checked = True
                is_conkbn = "5"
                ChangeCondition("5")
            Case "2"
                is_conkbn = "1"
                rb1.Checked = True
                ChangeCondition("1")
            Case "3"
                is_conkbn = "6"
                rb6.Checked = True
                ChangeCondition("6")
        End Select

        '受付条件のイベント設定
        Select Case is_custkbn
            ' These visibility arrays match the ones in rb_irai, rb_todoke and
            ' rb_seikyu_CheckedChanged, and both places must change together. Element k drives
            ' button rb(k+1) in RbVisible, and "1" hides the whole condition panel.
            Case "1"
                pnl_joken.Visible = False
            Case "2"
                pnl_joken.Visible = True
                ' For "2" this hides rb3, rb4, rb7 and rb10.
                Dim vis = {True, True, False, False, True, True, False, True, True, False}
                RbVisible(vis)
            Case "3"
                pnl_joken.Visible = True
                ' For "3" only rb8 is hidden, and rb10 still depends on Keikaku inside RbVisible.
                Dim vis = {True, True, True, True, True, True, True, False, True, True}
                RbVisible(vis)
            Case "4"
                pnl_joken.Visible = True
                ' For "4" this hides rb3, rb4, rb7, rb8 and rb10.
                Dim vis = {True, True, False, False, True, True, False, False, True, False}
                RbVisible(vis)

        End Select

        Dim i As Integer
        With Me.fps_list
            ' Columns 0 and 1 stay editable, and column 0 is the flag that SetCoolKbn tests for
            ' True. Every column from index 2 to the last is locked.
            For i = 2 To .ColumnCount - 1
                .Columns(i).Locked = True
            Next
            ' Hidden columns still keep their values and can be written, as SetCoolKbn does with
            ' column 36.
            .Columns(18).Visible = False
            .Columns(19).Visible = False
            .Columns(24).Visible = False    '郵便番号（届先）
            .Columns(25).Visible = False    '住所（届先）
            .Columns(26).Visible = False    '電話番号（届先）
            .Columns(27).Visible = False    'FAX番号（届先）
            .Columns(28).Visible = False    '内線
            .Columns(29).Visible = False    '部課名
            .Columns(30).Visible = False    '担当者名
            .Columns(31).Visible = False    '郵便番号（発送先）
            .Columns(32).Visible = False    '住所（発送先）
            .Columns(33).Visible = False    '電話番号（発送先）
            .Columns(36).Visible = False    '開始行
            ' These are the captions of the row filter's built-in all, blanks and non-blanks
            ' choices.
            .RowFilter.AllString = "全て"
            .RowFilter.BlanksString = "空白"
            .RowFilter.NonBlanksString = "入力済み"
        End With

        'イベント追加（全項目にEnterを押すと検索）
        For Each obj As Object In gb_hiduke.Controls
            ' The match is on the short type name only, so a control whose class has another name
            ' gets no handler.
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler DirectCast(obj, DateTimePicker).KeyPress, AddressOf conKeyPress
                Case "Button"
                    AddHandler DirectCast(obj, Button).KeyPress, AddressOf conKeyPress
            End Select

        Next

        ' Every radio button in pnl_joken gets RbCheckedChange, which is how rb1 to rb10 keep
        ' is_conkbn current after startup.
        For Each obj As Object In pnl_joken.Controls
            Select Case obj.GetType.Name
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, AddressOf SetSearchButton
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf SetSearchButton
                Case "RadioButton"
                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, AddressOf RbCheckedChange
            End Select
        Next obj

        'コンボボックスのイベント追加
        For Each obj As Object In Panel1.Controls
            Select Case obj.GetType.Name
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, AddressOf SetSearchButton
                Case Else
            End Select
        Next obj

        'ラジオボタン選択時
        AddHandler rb_all.CheckedChanged, AddressOf rb_all_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf rb_todoke_CheckedChanged
        AddHandler rb_seikyu.CheckedChanged, AddressOf rb_seikyu_CheckedChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf rb_syohin_CheckedChanged
        AddHandler rb_syobun.CheckedChanged, AddressOf rb_syobun_CheckedChanged

        '表示内容クリア
        siharai_flg = False
        hasoudt_flg = False
        Call M_ue_query()
        Call M_ue_NonPrintQuery()
        'ヘッダーセット
        CreateHeader()

    End Sub

    ''' <summary>
    ''' 適用コードマスタより適用区分・名称を取得し（コンボボックス）へセット
    ''' </summary>
    Private Sub GetTekiyo()

        '初期表示
        Dim mySQLstr As String              'SQL文格納用
        Dim i As Integer = 0                'for文用カウンタ
        Dim ds As New DataSet               'データセット

        cbo_tekiyo.Items.Clear()

        mySQLstr = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf
        ' Single quotes in the company code are doubled so it fits inside the quoted SQL literal,
        ' e.g. O'K becomes O''K.
        mySQLstr = mySQLstr & "( company_cd = '" & CStr(ClsGloval.gs_company).Replace("'", "''") & "' ) ORDER BY tekiyo_cd"

        'DB接続
        If MySqlSelect(mySQLstr, ds, True) = False Then Exit Sub

        ' The blank entry goes first in both the list and the combo, so combo index i maps to
        ' TekiyoList(i) and index 0 means no choice.
        TekiyoList.Add("")
        cbo_tekiyo.Items.Add("")

        ' With zero rows only the blank entry remains and SelectedIndex is not set.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each drrow As DataRow In ds.Tables(0).Rows
                TekiyoList.Add(BlankCheckValue(drrow.Item("tekiyo_cd")).ToString)
                cbo_tekiyo.Items.Add(BlankCheckValue(drrow.Item("tekiyo_name")))
            Next
            cbo_tekiyo.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' 伝票種類を検索し、コンボボックスにセット
    ''' </summary>
    Private Sub GetDentype()

        '初期表示
        Dim mySQLstr As String              'SQL文格納用
        Dim i As Integer = 0                'for文用カウンタ
        Dim ds As New DataSet               'データセット

        cbo_dentype.Items.Clear()

        mySQLstr = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        ' Only types with both hyoji_flg and denflg equal to '1' are loaded, in sort_no order, and
        ' DentypeList follows the same order.
        mySQLstr = mySQLstr & "( company_cd = '" & CStr(ClsGloval.gs_company).Replace("'", "''") & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"

        'DB接続
        If MySqlSelect(mySQLstr, ds, True) = False Then Exit Sub

        ' Same parallel-list scheme as GetTekiyo, so DentypeList(i) is the code of combo item i.
        DentypeList.Add("")
        cbo_dentype.Items.Add("")

        If ds.Tables(0).Rows.Count > 0 Then
            For Each drrow As DataRow In ds.Tables(0).Rows
                DentypeList.Add(BlankCheckValue(drrow.Item("dentype")).ToString)
                cbo_dentype.Items.Add(BlankCheckValue(drrow.Item("denname")))
            Next
            cbo_dentype.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' 商品コード・略称をセット
    ''' </summary>
    Private Sub GetSyohin()

        '初期表示
        Dim mySQLstr As String              'SQL文格納用
        Dim i As Integer = 0                'for文用カウンタ
        Dim ds As New DataSet               'データセット

        cmb_syohin.Items.Clear()

        '商品取得
        mySQLstr = " SELECT m_syohin.syohin_cd,  m_syohin.syohin_name,  m_syohin.serchcd  "
        mySQLstr = mySQLstr & " FROM m_syohin WHERE m_syohin.company_cd = '" & CStr(ClsGloval.gs_company).Replace("'", "''") & "'"
        mySQLstr = mySQLstr & " ORDER BY serchcd , syohin_cd"
        'DB接続
        If MySqlSelect(mySQLstr, ds, True) = False Then Exit Sub

        ' SyohinList(i) holds the syohin_cd behind combo item i.
        SyohinList.Add("")
        cmb_syohin.Items.Add("")

        If ds.Tables(0).Rows.Count > 0 Then
            For Each drrow As DataRow In ds.Tables(0).Rows
                SyohinList.Add(BlankCheckValue(drrow.Item("syohin_cd")).ToString)
                ' The search code is padded to five characters before the colon, e.g. "12" with
                ' name X shows as "12   :X". Longer codes are not cut.
                cmb_syohin.Items.Add(BlankCheckValue(drrow.Item("serchcd")).ToString.PadRight(5) & ":" & BlankCheckValue(drrow.Item("syohin_name")).ToString)
            Next
            ' -1 leaves nothing selected, unlike the tekiyo and dentype combos, which select their
            ' blank entry.
            cmb_syohin.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' 商品分類をセット
    ''' </summary>
    Private Sub GetSyohin_bun()

        '初期表示
        Dim mySQLstr As String              'SQL文格納用
        Dim i As Integer = 0                'for文用カウンタ
        Dim ds As New DataSet               'データセット

        cmb_syobun.Items.Clear()

        '商品分類取得
        mySQLstr = " SELECT m_hinsyu.hinsyu_cd,  m_hinsyu.hinsyu_name  "
        ' Ordered by hinsyu_cd, and SyobunList keeps the same order as the combo.
        mySQLstr = mySQLstr & " FROM m_hinsyu  WHERE m_hinsyu.company_cd = '" & CStr(ClsGloval.gs_company).Replace("'", "''") & "'   "
        mySQLstr = mySQLstr & "ORDER BY m_hinsyu.hinsyu_cd ASC"

        'DB接続
        If MySqlSelect(mySQLstr, ds, True) = False Then Exit Sub

        SyobunList.Add("")
        cmb_syobun.Items.Add("")

        If ds.Tables(0).Rows.Count > 0 Then
            For Each drrow As DataRow In ds.Tables(0).Rows
                SyobunList.Add(BlankCheckValue(drrow.Item("hinsyu_cd")).ToString)
                cmb_syobun.Items.Add(BlankCheckValue(drrow.Item("hinsyu_name")))
            Next
            ' As with products, no entry is selected at first, not even the blank one.
            cmb_syobun.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' 保冷区分をセット
    ''' </summary>
    Private Sub SetCoolKbn(kbn As String)
        ' Writes kbn to column 14 of each row whose column 0 is True and which the row filter does
        ' not hide. Checked rows that are filtered out stay unchanged.
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 0).Value = True AndAlso Not fps_list.RowFilter.IsRowFilteredOut(i) Then
                fps_list.Cells(i, 14).Value = kbn
                ' Column 36 is set to 1 and mod_flg is raised to mark the edit. If no row
                ' qualifies, neither is touched.
                fps_list.Cells(i, 36).Value = 1
                mod_flg = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' 標準
    ''' </summary>
    Private Sub DefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultToolStripMenuItem.Click

        ' The integer 0 is converted to the string "0" for kbn. The two other menu items pass 1
        ' and 2 the same way.
        Call SetCoolKbn(0)

    End Sub

    ''' <summary>
    ''' 冷蔵
    ''' </summary>
    Private Sub ReizoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReizoToolStripMenuItem.Click

        ' Writes "1" into column 14 of the qualifying rows.
        Call SetCoolKbn(1)

    End Sub

    ''' <summary>
    ''' 冷凍
    ''' </summary>
    Private Sub ReitoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReitoToolStripMenuItem.Click

        ' Writes "2" into column 14 of the qualifying rows.
        Call SetCoolKbn(2)

    End Sub

    ''' <summary>
    ''' 依頼主、届け先データを比較
    ''' </summary>
    Private Function CheckIraiDou(irai_name As String, irai_zip As String, irai_add As String, todoke_name As String, todoke_zip As String, todoke_add As String) As Boolean

        'スペースを削除して比較
        irai_name = StrConv(irai_name, VbStrConv.Wide, 0)
        irai_name = irai_name.Replace("　", "")
        todoke_name = StrConv(todoke_name, VbStrConv.Wide, 0)
        todoke_name = todoke_name.Replace("　", "")
        ' Returns False at the first field that differs. True comes only when name, zip and
        ' address all match.
        If irai_name <> todoke_name Then
            CheckIraiDou = False
            Exit Function
        End If
        ' Zips are compared after narrowing, so "１２３" equals "123". Spaces are not removed here.
        If StrConv(irai_zip, VbStrConv.Narrow, 0) <> StrConv(todoke_zip, VbStrConv.Narrow, 0) Then
            CheckIraiDou = False
            Exit Function
        End If
        irai_add = StrConv(irai_add, VbStrConv.Wide, 0)
        irai_add = irai_add.Replace("　", "")
        todoke_add = StrConv(todoke_add, VbStrConv.Wide, 0)
        todoke_add = todoke_add.Replace("　", "")
        If irai_add <> todoke_add Then
            CheckIraiDou = False
            Exit Function
        End If
        CheckIraiDou = True
    End Function

    ''' <summary>
    ''' Month mode: enables the year and month boxes and disables the date range and its calendar
    ''' buttons. rb_dt2 does the reverse.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True
        dtp_s.Enabled = False
        dtp_e.Enabled = False
        cb_uke_calendars.Enabled = False
        cb_uke_calendare.Enabled = False
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False
        dtp_s.Enabled = True
        dtp_e.Enabled = True
        cb_uke_calendars.Enabled = True
        cb_uke_calendare.Enabled = True
    End Sub

    Private Sub cb_uke_calendars_Click(sender As Object, e As EventArgs) Handles cb_uke_calendars.Click

        'カレンダー作成
        Dim myCalendar As New Frm_Calendar
        ' With empty text no preset date is given. Text that fails to parse is ignored, so the
        ' calendar opens without a preset.
        If dtp_s.Text = "" Then
        Else
            Try
                myCalendar.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
            End Try
        End If
        ' The popup opens 25 pixels below the picker's top-left corner, in screen coordinates.
        ' Each click creates a new calendar whose day click calls ukedates.
        myCalendar.Location = Me.dtp_s.PointToScreen(New Point(0, 25))
        AddHandler myCalendar.Click_day, AddressOf ukedates
        myCalendar.Show()
    End Sub

    Private Sub ukedates(ByVal dt As Date)
        ' Uses the same yyyy/MM/dd format as the setup defaults.
        Me.dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_uke_calendare_Click(sender As Object, e As EventArgs) Handles cb_uke_calendare.Click
        'カレンダー作成
        Dim myCalendar As New Frm_Calendar
        If dtp_e.Text = "" Then
        Else
            Try
                myCalendar.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
            End Try
        End If
        myCalendar.Location = Me.dtp_e.PointToScreen(New Point(0, 25))
        AddHandler myCalendar.Click_day, AddressOf ukedatee
        myCalendar.Show()
    End Sub

    Private Sub ukedatee(ByVal dt As Date)
        Me.dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub dtp_e_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtp_e.KeyPress
        ' Enter on the last field of either date mode moves focus to gb_custkbn.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            gb_custkbn.Select()
        End If
    End Sub

    Private Sub mtb_me_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mtb_me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            gb_custkbn.Select()
        End If
    End Sub

    ''' <summary>
    ''' 状態条件のRadioButtonの可視を操作
    ''' </summary>
    ''' <param name="vis">RadioButtonの可視を格納した配列</param>
    Private Sub RbVisible(vis() As Boolean)
        ' vis needs at least ten elements, and vis(k) sets rb(k+1).
        rb1.Visible = vis(0)
        rb2.Visible = vis(1)
        rb3.Visible = vis(2)
        rb4.Visible = vis(3)
        rb5.Visible = vis(4)
        rb6.Visible = vis(5)
        rb7.Visible = vis(6)
        rb8.Visible = vis(7)
        rb9.Visible = vis(8)
        ' rb10 is shown only when Keikaku is true, whatever vis(9) says.
        If ClsGloval.ClsUnit.Keikaku Then
            rb10.Visible = vis(9)
        Else
            rb10.Visible = False
        End If


        Dim RbAry() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}

        ' A checked button that is now hidden is replaced as the ini key directs, or unchecked
        ' with all inputs hidden. A visible checked button reapplies its condition. For example,
        ' switching to "4" while rb7 is checked hides rb7, and with searchflg "2" rb1 gets
        ' checked.
        For Each Rb As RadioButton In RbAry

            If Rb.Visible = False And Rb.Checked = True Then

                Dim kbn As String = "0"
                Call cmnModule.GetIniFile("TYUMONSYO", "searchflg", kbn)
                Select Case kbn
                    Case "1"
                        ' Once RbCheckedChange is attached, checking a button here updates
                        ' is_conkbn through it. A newly checked button later in the array is also
                        ' caught by the ElseIf branch.
                        rb5.Checked = True
                    Case "2"
                        rb1.Checked = True
                    Case "3"
                        rb6.Checked = True
                    Case Else
                        Rb.Checked = False
                        ChangeCondition("")
                End Select

            ElseIf Rb.Visible = True And Rb.Checked Then
                Dim Rbtag As String = Rb.Name
                ' Mid from the third character drops the "rb" prefix, so "rb10" gives "10" and
                ' "rb5" gives "5", which are the codes ChangeCondition handles.
                is_conkbn = Mid(Rbtag, 3)
                ChangeCondition(is_conkbn)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Checked is not tested, so the button being unchecked also raises this and sets is_conkbn
    ''' from its own name.
    ''' </summary>
    Private Sub RbCheckedChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Rbtag As String = DirectCast(sender, RadioButton).Name
        is_conkbn = Mid(Rbtag, 3)
        ChangeCondition(is_conkbn)
    End Sub

    ''' <summary>
    ''' 選択した条件によって画面を操作する。
    ''' </summary>
    ''' <param name="kbn">選択された条件区分</param>
    Private Sub ChangeCondition(kbn As String)
        ' Codes 1, 2, 5, 6 and 8 show the text box, 7 and 10 the date range, 3 the voucher type
        ' combo, 4 the tekiyo combo and 9 the number range. Any other value, including "", hides
        ' them all.
        Select Case kbn
            Case "1", "2", "5", "6", "8"
                Dim visAry() As Boolean = {True, False, False, False, False, False}
                ChangeVisible(visAry)

                ' The text is cleared every time a text condition is chosen, so input from another
                ' condition does not carry over.
                Me.txt_sitei.Text = ""
                ' "6" turns the IME off, "5" uses half-width katakana and the other text codes use
                ' hiragana.
                Select Case kbn
                    Case "6"
                        txt_sitei.ImeMode = ImeMode.Disable
                    Case "5"
                        txt_sitei.ImeMode = ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = ImeMode.Hiragana
                End Select

                txt_sitei.Focus()
                txt_sitei.Select()
            Case "7", "10"
                Dim visAry() As Boolean = {False, True, True, False, False, False}
                ChangeVisible(visAry)

                dtp_hidukes.Focus()
                dtp_hidukes.Select()
            Case "3"
                Dim visAry() As Boolean = {False, False, False, True, False, False}
                ChangeVisible(visAry)

                cbo_dentype.Focus()
                cbo_dentype.Select()
            Case "4"
                Dim visAry() As Boolean = {False, False, False, False, True, False}
                ChangeVisible(visAry)

                cbo_tekiyo.Focus()
                cbo_tekiyo.Select()
            Case "9"
                Dim visAry() As Boolean = {False, False, False, False, False, True}
                ChangeVisible(visAry)
                txt_no1.Focus()
                txt_no1.Select()
            Case Else
                ' visAry(5) has six elements that all start False, so every input is hidden.
                Dim visAry(5) As Boolean
                ChangeVisible(visAry)
        End Select
    End Sub

    ''' <summary>
    ''' 各コントロールのVisiblePropに代入
    ''' </summary>
    ''' <param name="visi">Visible.Boolean()</param>
    Private Sub ChangeVisible(visi() As Boolean)
        ' Element 0 is the text box, 1 the start date and its button, 2 the end date, its button
        ' and the label, 3 the voucher type combo, 4 the tekiyo combo and 5 both number boxes.
        txt_sitei.Visible = visi(0)
        dtp_hidukes.Visible = visi(1)
        cb_manual_cals.Visible = visi(1)
        dtp_hidukee.Visible = visi(2)
        cb_manual_clae.Visible = visi(2)
        lbl_kara.Visible = visi(2)
        cbo_dentype.Visible = visi(3)
        cbo_tekiyo.Visible = visi(4)
        txt_no1.Visible = visi(5)
        txt_no2.Visible = visi(5)

        ' The label is set again here, so it also shows for the number range. For "9", visi(2) is
        ' False but visi(5) is True, so lbl_kara shows.
        If visi(2) Or visi(5) Then
            lbl_kara.Visible = True
        Else
            lbl_kara.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' 【全て】のRadioButtonが選択された場合
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs)
        ' Unlike the other three customer kinds, this hides the condition panel and runs ue_query
        ' at once, without calling RbVisible.
        If DirectCast(sender, RadioButton).Checked Then
            is_custkbn = "1"
            pnl_joken.Visible = False
            Call ue_query() '全てチェックに関してはすぐに作成
        End If
    End Sub

    ''' <summary>
    '''【依頼主】のRadioButtonが選択された場合
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs)
        ' Same array as the "2" startup case, and RbVisible then repairs any checked button that
        ' became hidden.
        If DirectCast(sender, RadioButton).Checked Then
            is_custkbn = "2"
            pnl_joken.Visible = True
            Dim vis = {True, True, False, False, True, True, False, True, True, False}
            RbVisible(vis)
        End If
    End Sub

    ''' <summary>
    ''' 【届け先】のRadioButtonが選択された場合
    ''' </summary>
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs)
        ' Same array as the "3" startup case.
        If DirectCast(sender, RadioButton).Checked Then
            is_custkbn = "3"
            pnl_joken.Visible = True
            Dim vis = {True, True, True, True, True, True, True, False, True, True}
            RbVisible(vis)
        End If
    End Sub

    ''' <summary>
    ''' 【請求先】のRadioButtonが選択された場合
    ''' </summary>
    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs)
        ' Same array as the "4" startup case.
        If DirectCast(sender, RadioButton).Checked Then
            is_custkbn = "4"
            pnl_joken.Visible = True
            Dim vis = {True, True, False, False, True, True, False, False, True, False}
            RbVisible(vis)
        End If
    End Sub

    ''' <summary>
    ''' 日付範囲検索ボタンクリック
    ''' </summary>
    Private Sub cb_manual_cals_Click(sender As Object, e As EventArgs) Handles cb_manual_cals.Click

        'カレンダー作成
        Dim myCalendar As New Frm_Calendar
        ' Same pattern as the reception calendars: no preset for empty or unparsable text, and the
        ' picked day goes to dtp_hidukes through manudates.
        If dtp_hidukes.Text = "" Then
        Else
            Try
                myCalendar.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception
            End Try
        End If
        myCalendar.Location = Me.dtp_hidukes.PointToScreen(New Point(0, 25))
        AddHandler myCalendar.Click_day, AddressOf manudates
        myCalendar.Show()

    End Sub

    Private Sub manudates(ByVal dt As Date)
        ' Same yyyy/MM/dd format as the default set in M_InitialSetup.
        Me.dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub
End Class
