' Drives the condition area and result grid of a form whose partial class also holds its fields
' and query logic. A customer-kind radio handler stores a code in is_custkbn and passes a ten-flag
' array to RbVisible, which shows or hides rb1–rb10. For the checked button, RbVisible either
' falls back to an INI default or hands its number to ChangeCondition, which picks one of six
' input groups through ChangeVisible and focuses it. InitialSetup fills the date fields, loads
' four code lists from the database into combos with index-aligned code lists, and then applies
' the INI default and the current is_custkbn. Grid handlers share il_lastclickedrow for Shift
' range checks and keep Enter-key movement consistent with the columns InitialSetup locks.
Imports cmn.cmnModule
Imports cmn

Partial Public Class frm_koguti_print
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' vis needs at least ten elements; vis(n-1) drives rbn. rb10 follows vis(9) only when
    ''' ClsGloval.ClsUnit.Keikaku is true, and is hidden otherwise.
    ''' </summary>
    Private Sub RbVisible(vis() As Boolean)
        rb1.Visible = vis(0)
        rb2.Visible = vis(1)
        rb3.Visible = vis(2)
        rb4.Visible = vis(3)
        rb5.Visible = vis(4)
        rb6.Visible = vis(5)
        rb7.Visible = vis(6)
        rb8.Visible = vis(7)
        rb9.Visible = vis(8)
        If ClsGloval.ClsUnit.Keikaku Then
            rb10.Visible = vis(9)
        Else
            rb10.Visible = False
        End If
        ' After the visibility change, each of the ten buttons is checked so that the selected
        ' condition never stays on a hidden button. The three INI fallbacks (rb5, rb1, rb6) are
        ' visible in all three flag arrays used in this file.
        Dim ls_radio() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}
        For Each rb As RadioButton In ls_radio
            If rb.Visible = False And rb.Checked = True Then
                ' The preset "0" matches no Case, so unless GetIniFile replaces it, the hidden
                ' button is unchecked and ChangeCondition("") hides every input.
                Dim ls_seting As String = "0"
                cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", ls_seting)
                Select Case ls_seting
                    Case "1"
                        rb5.Checked = True
                    Case "2"
                        rb1.Checked = True
                    Case "3"
                        rb6.Checked = True
                    Case Else
                        rb.Checked = False
                        Call ChangeCondition("")
                End Select
            ElseIf rb.Visible = True And rb.Checked = True Then
                ' Mid from position 3 drops the "rb" prefix, so "rb7" gives "7" and "rb10" gives
                ' "10". This is the key that ChangeCondition switches on.
                Dim ls_conkbn As String = rb.Name
                is_conkbn = Mid(ls_conkbn, 3)
                Call ChangeCondition(is_conkbn)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Requester kind "2" leaves rb1, rb2, rb5, rb6, rb8 and rb9 visible.
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "2"
            pnl_joken.Visible = True
            Call RbVisible({True, True, False, False, True, True, False, True, True, False})
        End If
    End Sub
    ''' <summary>
    ''' Delivery kind "3" shows every button except rb8; rb10 still depends on Keikaku.
    ''' </summary>
    Private Sub rb_todoke_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "3"
            pnl_joken.Visible = True
            Call RbVisible({True, True, True, True, True, True, True, False, True, True})
        End If
    End Sub
    ''' <summary>
    ''' Billing kind "4" leaves rb1, rb2, rb5, rb6 and rb9 visible.
    ''' </summary>
    Private Sub rb_seikyu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "4"
            pnl_joken.Visible = True
            Call RbVisible({True, True, False, False, True, True, False, False, True, False})
        End If
    End Sub
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        Call ue_print()
    End Sub
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub
    ''' <summary>
    ''' This handler does not test Checked, so it runs for whichever button raised the event and
    ''' recomputes is_conkbn from that button's name.
    ''' </summary>
    Private Sub RbCheckedChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ls_conkbn As String
        ls_conkbn = CType(sender, RadioButton).Name
        is_conkbn = Mid(ls_conkbn, 3)
        Call ChangeCondition(is_conkbn)
    End Sub
    ''' <summary>
    ''' Keys 1, 2, 5, 6 and 8 use the free-text box, which is cleared. Keys 7 and 10 use the date
    ''' range, 3 uses the type combo, 4 uses cbo_tekiyo and 9 uses the number range. Any other key,
    ''' including "", hides all six groups.
    ''' </summary>
    Private Sub ChangeCondition(ByVal kbn As String)
        Select Case kbn
            Case "1", "2", "5", "6", "8"
                Call ChangeVisible({True, False, False, False, False, False})
                txt_sitei.Text = ""
                ' Key "6" turns the IME off, "5" switches it to half-width katakana, and 1, 2 and
                ' 8 use hiragana.
                Select Case kbn
                    Case "6"
                        txt_sitei.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Case "5"
                        txt_sitei.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                End Select
                txt_sitei.Focus()
            Case "7", "10"
                Call ChangeVisible({False, True, True, False, False, False})
                dtp_hidukes.Focus()
            Case "3"
                Call ChangeVisible({False, False, False, True, False, False})
                cbo_dentype.Focus()
            Case "4"
                Call ChangeVisible({False, False, False, False, True, False})
                cbo_tekiyo.Focus()
            Case "9"
                Call ChangeVisible({False, False, False, False, False, True})
                txt_no1.Focus()
            Case Else
                Call ChangeVisible({False, False, False, False, False, False})
        End Select
    End Sub
    ''' <summary>
    ''' The six flags map to: 0 txt_sitei; 1 start date and its calendar button; 2 end date and its
    ''' calendar button; 3 cbo_dentype; 4 cbo_tekiyo; 5 both number boxes.
    ''' </summary>
    Private Sub ChangeVisible(ByVal visi() As Boolean)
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

        ' lbl_kara is shared by the date range and the number range, so it is recomputed after the
        ' line above. For key "9", visi(2) is False but visi(5) is True, so the label stays shown.
        If visi(2) = True Or visi(5) = True Then
            lbl_kara.Visible = True
        Else
            lbl_kara.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Leaving the first number box copies its value into the second, so a single number becomes a
    ''' one-value range until the second box is edited.
    ''' </summary>
    Private Sub txt_no1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_no1.Leave
        txt_no2.Text = txt_no1.Text
    End Sub
    Private Sub fp_list_AutoSortingColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn
        ' Sorting on column 1 is cancelled and replaced by a two-key sort on columns 18 and 19.
        ' The indicator toggles: None or Descending becomes Ascending, and Ascending becomes
        ' Descending.
        If e.Column = 1 Then
            e.Cancel = True
            Dim sd As FarPoint.Win.Spread.Model.SortIndicator
            sd = fps_list.Columns(e.Column).SortIndicator
            Dim sortinfo(1) As FarPoint.Win.Spread.SortInfo
            If sd = FarPoint.Win.Spread.Model.SortIndicator.Descending Or sd = FarPoint.Win.Spread.Model.SortIndicator.None Then
                fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
                sortinfo(0) = New FarPoint.Win.Spread.SortInfo(18, True)
                sortinfo(1) = New FarPoint.Win.Spread.SortInfo(19, True)
            Else
                fps_list.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
                sortinfo(0) = New FarPoint.Win.Spread.SortInfo(18, False)
                sortinfo(1) = New FarPoint.Win.Spread.SortInfo(19, False)
            End If
            ' SortRows starts at row 0 and covers RowCount rows, so the whole sheet is reordered.
            fps_list.SortRows(0, fps_list.RowCount, sortinfo)
        End If
    End Sub
    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' A Shift-click in column 0 sets every row from il_lastclickedrow to this row to True,
        ' inclusive and in either direction. For example, an anchor of 7 and a click on 3 sets
        ' rows 7, 6, 5, 4 and 3. Only a plain click moves the anchor, so repeated Shift-clicks all
        ' extend from the same row.
        If e.Column = 0 Then
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                Dim i As Integer
                i = e.Row
                If il_lastclickedrow > i Then
                    For j As Integer = il_lastclickedrow To i Step -1
                        fps_list.Cells(j, 0).Value = True
                    Next
                Else
                    For j As Integer = il_lastclickedrow To i
                        fps_list.Cells(j, 0).Value = True
                    Next
                End If
            Else
                il_lastclickedrow = e.Row
            End If
        ElseIf e.Column = 1 Then
            Dim ll_denban As Long
            ll_denban = Convert.ToInt64(fps_list.Cells(e.Row, 19).Value)
            Dim dt_date As Date
            dt_date = Convert.ToDateTime(fps_list.Cells(e.Row, 20).Value)
            Dim ll_denrban As Long
            ll_denrban = Convert.ToInt64(fps_list.Cells(e.Row, 21).Value)
            Dim win_uketuke As New frm_uketuke(ClsGloval)
            win_uketuke.ue_query(ll_denban, dt_date, ClsGloval.gs_company, ll_denrban)
            win_uketuke.ShowDialog()
            win_uketuke.Dispose()
            Call ue_query()
            For i As Long = 0 To fps_list.RowCount - 1
                If (fps_list.Cells(i, 19).Value = ll_denban) And dt_date = fps_list.Cells(i, 20).Value And ll_denrban = fps_list.Cells(i, 21).Value Then
                    fps_list.ActiveRowIndex = i
                    ' Scrolls the first viewport so that the found row is at the top.
                    Call fp_list.SetViewportTopRow(0, i)
                    Exit For
                End If
            Next

        End If
    End Sub
    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Row-header clicks are ignored. The header context menu opens only on a right-click with
        ' Ctrl held, and only once tags has been set.
        If e.RowHeader = True Then Return
        If e.ColumnHeader Then
            If tags Is Nothing Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If
        Else
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub
    ''' <summary>
    ''' Maps Enter to no action in the input map used while a child of the grid has focus, which
    ''' removes the grid's own Enter behaviour.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim im As New FarPoint.Win.Spread.InputMap
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        Call im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    Private Sub fp_list_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        ' Enter moves between columns 0 and 1 only: column 0 goes to column 1 in the same row, and
        ' column 1 goes to column 0 in the next row. From column 1 on the last row, the cursor
        ' goes to column 0 of that same row.
        Select Case e.KeyData
            Case Keys.Enter
                fp_list.EditMode = False
                Dim ll_row As Integer
                ll_row = fps_list.ActiveRowIndex
                Dim ll_col As Integer
                ll_col = fps_list.ActiveColumnIndex
                If ll_row = fps_list.RowCount - 1 And ll_col = 1 Then
                    ll_row = fps_list.RowCount - 1     '最終行に留まる
                    ll_col = 0              '列を先頭列へ移動
                ElseIf ll_col = 1 Then
                    ll_row = ll_row + 1     '下の行へ移動
                    ll_col = 0              '列を先頭列へ移動
                Else
                    ll_col = ll_col + 1     '同行の１つ右のセルへ移動
                End If

                Call fps_list.SetActiveCell(ll_row, ll_col)
                ' A locked target repeats the step with the same arguments. InitialSetup locks
                ' columns 1 and up, so Enter on (2,0) lands on locked (2,1) and moves on to (3,0).
                ' On the last row it returns to column 0.
                If fps_list.Cells(ll_row, ll_col).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Detaches the KeyDown handler that EditModeOn attached to the editing control. Keeping the
    ''' two in pairs stops the handler from being added again on each edit.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        Dim hander1 As System.Windows.Forms.KeyEventHandler
        hander1 = AddressOf fp_list_KeyDown
        RemoveHandler fp_list.EditingControl.KeyDown, hander1

        If fps_list.RowCount <= 0 Then Return

        Dim ll_col As Integer = fps_list.ActiveColumnIndex
        ' In column 1, the text value "0001/01/01" is cleared to Nothing. Any other non-empty
        ' value is stored in idt_date, and an empty cell leaves idt_date unchanged.
        If ll_col = 1 Then
            If fps_list.Cells(fps_list.ActiveRowIndex, 1).Value Is Nothing Then
            ElseIf fps_list.Cells(fps_list.ActiveRowIndex, 1).Value.ToString = "0001/01/01" Then
                fps_list.Cells(fps_list.ActiveRowIndex, 1).Value = Nothing
            Else
                idt_date = Convert.ToDateTime(fps_list.Cells(fps_list.ActiveRowIndex, 1).Value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Attaching fp_list_KeyDown to the editor lets Enter pressed while editing follow the same
    ''' movement rules.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn

        Dim hander1 As System.Windows.Forms.KeyEventHandler
        hander1 = AddressOf fp_list_KeyDown
        AddHandler fp_list.EditingControl.KeyDown, hander1
        Dim shet As FarPoint.Win.Spread.SheetView = fp_list.ActiveSheet

        Dim ll_col As Integer = shet.ActiveColumnIndex
        ' Column 0 is the only column not locked by InitialSetup, and its editor gets the IME
        ' turned off.
        If ll_col = 0 Then
            fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
        End If
        shet = Nothing
    End Sub
    ''' <summary>
    ''' The product combo is usable only while its radio button is checked. Unchecking it also
    ''' clears the selection to -1.
    ''' </summary>
    Private Sub rb_syohin_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syohin.Checked Then
            cmb_syohin.Enabled = True
        Else
            cmb_syohin.Enabled = False
            cmb_syohin.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' The same rule applies to the category combo: it is enabled only while checked and cleared on
    ''' uncheck.
    ''' </summary>
    Private Sub rb_syobun_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syobun.Checked Then
            cmb_syobun.Enabled = True
        Else
            cmb_syobun.Enabled = False
            cmb_syobun.SelectedIndex = -1
        End If
    End Sub
    Private Sub cmb_syohin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syohin.SelectedIndexChanged
        ' Index -1 is set both when rb_syohin is unchecked and after loading, and it returns at
        ' once.
        If cmb_syohin.SelectedIndex < 0 Then Return


    End Sub
    Private Sub cmb_syobun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syobun.SelectedIndexChanged
        If cmb_syobun.SelectedIndex < 0 Then Return


    End Sub

    ''' <summary>
    ''' Each click opens a new non-modal calendar. It is seeded with the field's date when that text
    ''' parses; unparseable text is silently ignored. The calendar is placed 25 pixels below the
    ''' field's top-left corner in screen coordinates.
    ''' </summary>
    Private Sub cb_uke_calendars_Click(sender As Object, e As EventArgs) Handles cb_uke_calendars.Click
        Dim win_calendar As New cmn.Frm_Calendar
        If dtp_s.Text <> "" Then
            Try
                win_calendar.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception

            End Try
        End If
        win_calendar.Location = dtp_s.PointToScreen(New Point(0, 25))
        AddHandler win_calendar.Click_day, AddressOf ukedates
        win_calendar.Show()
    End Sub

    ''' <summary>
    ''' Click_day writes the picked day back as yyyy/MM/dd, the same format InitialSetup uses.
    ''' </summary>
    Private Sub ukedates(ByVal dt As DateTime)
        dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' The end-date field uses the same calendar pattern, with results routed to ukedatee.
    ''' </summary>
    Private Sub cb_uke_calendare_Click(sender As Object, e As EventArgs) Handles cb_uke_calendare.Click
        Dim win_calendar As New cmn.Frm_Calendar
        If dtp_e.Text <> "" Then
            Try
                win_calendar.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception

            End Try
        End If
        win_calendar.Location = dtp_e.PointToScreen(New Point(0, 25))
        AddHandler win_calendar.Click_day, AddressOf ukedatee
        win_calendar.Show()
    End Sub

    Private Sub ukedatee(ByVal dt As DateTime)
        dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' The start of the date-range condition group uses the same calendar pattern, with results
    ''' routed to manudates.
    ''' </summary>
    Private Sub cb_manual_cals_Click(sender As Object, e As EventArgs) Handles cb_manual_cals.Click
        Dim win_calendar As New cmn.Frm_Calendar
        If dtp_hidukes.Text <> "" Then
            Try
                win_calendar.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception

            End Try
        End If
        win_calendar.Location = dtp_hidukes.PointToScreen(New Point(0, 25))
        AddHandler win_calendar.Click_day, AddressOf manudates
        win_calendar.Show()
    End Sub
    Private Sub manudates(ByVal dt As DateTime)
        dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' The end of the date-range condition group uses the same calendar pattern, with results
    ''' routed to manudatee.
    ''' </summary>
    Private Sub cb_manual_clae_Click(sender As Object, e As EventArgs) Handles cb_manual_clae.Click
        Dim win_calendar As New cmn.Frm_Calendar
        If dtp_hidukee.Text <> "" Then
            Try
                win_calendar.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception

            End Try
        End If
        win_calendar.Location = dtp_hidukee.PointToScreen(New Point(0, 25))
        AddHandler win_calendar.Click_day, AddressOf manudatee
        win_calendar.Show()
    End Sub
    Private Sub manudatee(ByVal dt As DateTime)
        dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    Private Sub InitialSetup()
        '初期検索条件
        If ClsGloval.gdt_season = Date.MinValue Then
            ' With no season date, both the start and end months are the current month, and dtp_s
            ' is the first day of the current month.
            mtb_y.Text = Today.Year.ToString
            mtb_ms.Text = (Today.Month).ToString("00")
            mtb_me.Text = mtb_ms.Text
            dtp_s.Text = Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = Today.Date.ToString("yyyy/MM/dd")

        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = (ClsGloval.gdt_season.Month).ToString("00")
            ' With a season date, the year, start month and dtp_s come from that date, while the
            ' end month and dtp_e come from today.
            mtb_me.Text = Today.Month.ToString("00")            '今月を初期値にする場合
            dtp_s.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            dtp_e.Text = Today.Date.ToString("yyyy/MM/dd")
        End If
        ' Nothing for a Date compares equal to Date.MinValue, so this is the same test as above.
        ' The range start is the season date or today.
        dtp_hidukes.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = Today.Date.ToString("yyyy/MM/dd")
        '条件のコンボをセット
        Call GetTekiyo()
        Call GetDentype()
        Call GetSyohin()
        Call GetSyohin_bun()
        Call ChangeCondition("")
        '取引先関連のセットをする
        Dim str As String = "0"
        ' Here is_conkbn and ChangeCondition are set explicitly rather than relying on a
        ' CheckedChanged handler. Any value other than 1, 2 or 3 leaves no condition selected.
        cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", str)
        Select Case str
            Case "1"
                rb5.Checked = True
                is_conkbn = "5"
                Call ChangeCondition("5")
            Case "2"
                rb1.Checked = True
                is_conkbn = "1"
                Call ChangeCondition("1")
            Case "3"
                rb6.Checked = True
                is_conkbn = "6"
                Call ChangeCondition("6")
        End Select
        ' Uses whatever is_custkbn holds when InitialSetup runs. Kind "1" hides the panel, and an
        ' unmatched value leaves the panel as it was.
        Select Case is_custkbn
            Case "1"    '全て(ini)
                pnl_joken.Visible = False
            Case "2"    '依頼主
                pnl_joken.Visible = True
                Call RbVisible({True, True, False, False, True, True, False, True, True, False})
            Case "3"    '届け先
                pnl_joken.Visible = True
                Call RbVisible({True, True, True, True, True, True, True, False, True, True})
            Case "4"    '請求先
                pnl_joken.Visible = True
                Call RbVisible({True, True, False, False, True, True, False, False, True, False})
        End Select

        ' Locks columns 1 and up, leaving only column 0 editable. Columns 19–22 are hidden, and
        ' 19–21 hold the keys that ButtonClicked reads.
        For f As Integer = 1 To fps_list.ColumnCount - 1
            fps_list.Columns(f).Locked = True
        Next f
        fps_list.Columns(19).Visible = False
        fps_list.Columns(20).Visible = False
        fps_list.Columns(21).Visible = False
        fps_list.Columns(22).Visible = False
    End Sub

    ''' <summary>
    ''' Single quotes in the company code are doubled inside the literal. If the query fails,
    ''' nothing is added. Otherwise a blank entry goes to index 0 of both TekiyoList and the combo,
    ''' so combo index i matches TekiyoList(i).
    ''' </summary>
    Private Sub GetTekiyo()
        Dim ds_mylist As New DataSet
        Dim sql As String
        cbo_tekiyo.Items.Clear()
        sql = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf
        sql = sql & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ORDER BY tekiyo_cd"
        If cmn.modMSSSql.MySqlSelect(sql, ds_mylist, True) = False Then Exit Sub
        Call TekiyoList.Add("")
        Call cbo_tekiyo.Items.Add("")
        Dim i As Integer = 0
        If ds_mylist.Tables(0).Rows.Count > 0 Then
            For Each dbrow As DataRow In ds_mylist.Tables(0).Rows
                Call TekiyoList.Add(BlankCheckValue(dbrow("tekiyo_cd"), TypeS.Str).ToString)
                Call cbo_tekiyo.Items.Add(BlankCheckValue(dbrow("tekiyo_name"), TypeS.Str))
            Next
            ' The blank first item is selected only when rows were returned; with zero rows the
            ' combo holds just the blank and SelectedIndex is not set.
            cbo_tekiyo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads only rows with koguti_flg '1', ordered by sort_no, into the same blank-first,
    ''' index-aligned pair of DentypeList and cbo_dentype.
    ''' </summary>
    Private Sub GetDentype()
        Dim ds_mylist As New DataSet
        Dim sql As String
        cbo_dentype.Items.Clear()
        sql = "SELECT dentype, denname FROM dentype WHERE ( koguti_flg = '1' ) AND " & vbCrLf
        sql = sql & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ORDER BY sort_no"
        If cmn.modMSSSql.MySqlSelect(sql, ds_mylist, True) = False Then Exit Sub
        Call DentypeList.Add("")
        Call cbo_dentype.Items.Add("")
        Dim i As Integer = 0
        If ds_mylist.Tables(0).Rows.Count > 0 Then
            For Each dbrow As DataRow In ds_mylist.Tables(0).Rows
                Call DentypeList.Add(BlankCheckValue(dbrow("dentype"), TypeS.Str).ToString)
                Call cbo_dentype.Items.Add(BlankCheckValue(dbrow("denname"), TypeS.Str))
            Next
            cbo_dentype.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Loads products for the company into SyohinList and cmb_syohin, with the blank entry first
    ''' and the indexes aligned.
    ''' </summary>
    Private Sub GetSyohin()

        Dim ds_mylist As New DataSet
        Dim sql As String
        cmb_syohin.Items.Clear()
        sql = " SELECT m_syohin.syohin_cd,  m_syohin.syohin_name,  m_syohin.serchcd  "
        sql = sql & " FROM m_syohin WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        sql = sql & " ORDER BY serchcd , syohin_cd"
        If cmn.modMSSSql.MySqlSelect(sql, ds_mylist, True) = False Then Exit Sub
        SyohinList.Add("")
        cmb_syohin.Items.Add("")
        Dim i As Integer = 0
        If ds_mylist.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds_mylist.Tables(0).Rows
                SyohinList.Add(cmn.cmnModule.BlankCheckValue(dr("syohin_cd"), cmn.cmnModule.TypeS.Str).ToString)
                ' Display text is serchcd padded to five characters, then ":" and the name. For
                ' example, serchcd "AB" gives "AB   :" followed by the name.
                cmb_syohin.Items.Add(cmn.cmnModule.BlankCheckValue(dr("serchcd"), cmn.cmnModule.TypeS.Str).ToString.PadRight(5) + ":" + cmn.cmnModule.BlankCheckValue(dr("syohin_name"), cmn.cmnModule.TypeS.Str).ToString)
            Next
            ' Unlike the tekiyo and dentype combos, selection is left at -1 so no product starts
            ' chosen.
            cmb_syohin.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Same blank-first, index-aligned loading for m_hinsyu codes into SyobunList and cmb_syobun,
    ''' ordered by hinsyu_cd.
    ''' </summary>
    Private Sub GetSyohin_bun()
        Dim sql As String
        Dim ds_mylist As New DataSet
        Dim i As Integer = 0
        cmb_syobun.Items.Clear()


        'SQL文編集
        sql = " SELECT m_hinsyu.hinsyu_cd,  m_hinsyu.hinsyu_name  "
        sql = sql & " FROM m_hinsyu  WHERE m_hinsyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'   "
        sql = sql & "ORDER BY m_hinsyu.hinsyu_cd ASC"
        'SQL実行
        If cmn.modMSSSql.MySqlSelect(sql, ds_mylist, True) = False Then
            Exit Sub
        End If
        '空白行追加
        SyobunList.Add("")
        cmb_syobun.Items.Add("")

        If ds_mylist.Tables(0).Rows.Count > 0 Then
            For Each dbrow As DataRow In ds_mylist.Tables(0).Rows
                'コードリスト追加
                Call SyobunList.Add(cmn.cmnModule.BlankCheckValue(dbrow("hinsyu_cd"), cmn.cmnModule.TypeS.Str).ToString)
                'コンボボックスに名称表示
                Call cmb_syobun.Items.Add(cmn.cmnModule.BlankCheckValue(dbrow("hinsyu_name"), cmn.cmnModule.TypeS.Str))
            Next
            cmb_syobun.SelectedIndex = -1
        End If

    End Sub

End Class
