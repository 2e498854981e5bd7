' Drives the search-condition panel and the result grid of frm_denprint. Radio buttons pick a
' customer mode and a search condition, and these decide which input controls are shown, enabled
' and focused; the search buttons then run ue_query, or ue_print followed by ue_query. The fields
' is_custkbn, is_conkbn, is_queryomode and kensumode carry these choices to the query code, while
' il_lastclickedrow and mod_flg record grid interaction. The grid handlers add shift-click range
' checking in column 0, a two-key sort and a modal detail form behind column 1, and Enter-key
' movement between cells. Calendar popups write picked dates back to their fields, and
' CreateExportSQL builds a SELECT over Buy, buy_detail and their lookup tables for the current
' company.
Imports cls.Mod_variable.ClsGloval
Imports cmn.cmnModule
Imports System.Math
Imports FarPoint.Win.Spread
Imports hassou.cls_com


Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin



    ''' <summary>
    ''' Switches to the mtb_ inputs and disables the start/end date fields and their calendar
    ''' buttons, so only one of the two date styles can be edited at a time.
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

    ''' <summary>
    ''' Mirror of rb_dt1: enables the start/end date fields and their calendar buttons and locks the
    ''' mtb_ inputs.
    ''' </summary>
    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged

        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False
        dtp_s.Enabled = True
        dtp_e.Enabled = True
        cb_uke_calendars.Enabled = True
        cb_uke_calendare.Enabled = True

    End Sub

    ''' <summary>
    ''' Has no Handles clause here, so it runs only if it is attached elsewhere. When checked, it
    ''' hides the condition panel and queries at once with is_custkbn "1", because this mode offers
    ''' no extra conditions.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs)


        If DirectCast(sender, RadioButton).Checked = True Then

            is_custkbn = "1"
            pnl_joken.Visible = False
            is_queryomode = "1"
            ue_query()

        End If

        ' Runs whether the button was checked or unchecked, so any pending kensumode value is
        ' cleared on both transitions.
        kensumode = ""

    End Sub
    'radiobutton表示初期化
    Private Sub RbVisible(ByVal vis As Boolean())
        Dim rbs As RadioButton()
        Dim rb As RadioButton

        rb1.Visible = vis(0)
        rb2.Visible = vis(1)
        rb3.Visible = vis(2)
        rb4.Visible = vis(3)
        rb5.Visible = vis(4)
        rb6.Visible = vis(5)
        rb7.Visible = vis(6)
        rb8.Visible = vis(7)
        rb9.Visible = vis(8)
        If ClsGloval.ClsUnit.Keikaku = True Then
            rb10.Visible = vis(9)
        Else
            rb10.Visible = False
        End If
        rbs = New RadioButton() {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}
        For Each rb In rbs
            ' A checked radio that has just been hidden cannot stay the active condition, so a
            ' replacement is chosen from the searchflg key of the TYUMONSYO ini section.
            If rb.Visible = False And rb.Checked = True Then
                Dim mkbn As String = "0"

                ' mkbn starts as "0", and its value after GetIniFile picks the fallback: "1"
                ' checks rb5, "2" checks rb1, "3" checks rb6, and anything else unchecks the radio
                ' and hides every condition input through ChangeCondition("").
                GetIniFile("TYUMONSYO", "searchflg", mkbn)
                Select Case mkbn
                    Case "1"
                        rb5.Checked = True
                    Case "2"
                        rb1.Checked = True
                    Case "3"
                        rb6.Checked = True
                    Case Else
                        rb.Checked = False
                        ChangeCondition("")
                End Select


            ElseIf rb.Visible = True And rb.Checked = True Then
                Dim mykbn As String
                mykbn = rb.Name
                is_conkbn = Mid(mykbn, 3)
                ChangeCondition(is_conkbn)

            End If
        Next
    End Sub

    ''' <summary>
    ''' With is_custkbn "2", the flags show rb1, rb2, rb5, rb6, rb8 and rb9 and hide rb3, rb4, rb7
    ''' and rb10.
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs)

        Dim rbs As RadioButton()
        Dim rb As RadioButton
        Dim vis As Boolean()

        If DirectCast(sender, RadioButton).Checked = True Then

            is_custkbn = "2"
            pnl_joken.Visible = True

            vis = {True, True, False, False, True, True, False, True, True, False}
            RbVisible(vis)

        End If

    End Sub

    ''' <summary>
    ''' With is_custkbn "3", every radio except rb8 is shown, and rb10 only when Keikaku is set.
    ''' </summary>
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs)

        Dim rbs As RadioButton()
        Dim rb As RadioButton
        Dim vis As Boolean()

        If DirectCast(sender, RadioButton).Checked = True Then
            is_custkbn = "3"
            pnl_joken.Visible = True

            vis = {True, True, True, True, True, True, True, False, True, True}
            RbVisible(vis)
        End If
    End Sub

    ''' <summary>
    ''' With is_custkbn "4", only rb1, rb2, rb5, rb6 and rb9 are shown.
    ''' </summary>
    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs)

        Dim rbs As RadioButton()
        Dim rb As RadioButton
        Dim vis As Boolean()

        If DirectCast(sender, RadioButton).Checked = True Then
            is_custkbn = "4"
            pnl_joken.Visible = True

            vis = {True, True, False, False, True, True, False, False, True, False}
            RbVisible(vis)

        End If

    End Sub

    ''' <summary>
    ''' Prints first and then re-queries, so the list is reloaded after the print step.
    ''' </summary>
    Private Sub cb_search_sumi_Click(sender As Object, e As EventArgs) Handles cb_search_sumi.Click

        ue_print()
        ue_query()

    End Sub

    ''' <summary>
    ''' Resets kensumode and sets is_queryomode to "1" before querying, so this search always starts
    ''' from the same mode.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cb_search_mi.Click

        kensumode = ""
        is_queryomode = "1"
        ue_query()

    End Sub

    ''' <summary>
    ''' Shared handler for the condition radios. It derives the code from the control name the same
    ''' way RbVisible does, so the names rb1..rb10 must be kept as they are.
    ''' </summary>
    Private Sub RbCheckedChange(sender As Object, e As EventArgs)


        Dim mykbn As String

        mykbn = DirectCast(sender, RadioButton).Name
        is_conkbn = Mid(mykbn, 3)
        ChangeCondition(is_conkbn)

    End Sub

    ''' <summary>
    ''' The six flags passed to ChangeVisible stand for: text box, start date, end date, dentype
    ''' combo, tekiyo combo and number range. Codes 7 and 10 show a date range, 9 a number range, 3
    ''' and 4 a combo, and 1, 2, 5, 6 and 8 the free-text box.
    ''' </summary>
    Private Sub ChangeCondition(ByVal kbn As String)

        Dim vis As Boolean()

        Select Case kbn
            Case "1", "2", "5", "6", "8"
                vis = {True, False, False, False, False, False}
                ChangeVisible(vis)

                ' The text box is cleared on every switch, so a value typed for one condition is
                ' not reused by another.
                txt_sitei.Text = ""
                ' The IME mode follows the code: "6" turns the IME off, "5" asks for half-width
                ' katakana and the rest use hiragana.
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
                vis = {False, True, True, False, False, False}
                ChangeVisible(vis)
                dtp_hidukes.Focus()
                dtp_hidukes.Select()
            Case "3"
                vis = {False, False, False, True, False, False}
                ChangeVisible(vis)
                cbo_dentype.Focus()
                cbo_dentype.Select()
            Case "4"
                vis = {False, False, False, False, True, False}
                ChangeVisible(vis)
                cbo_tekiyo.Focus()
                cbo_tekiyo.Select()
            Case "9"
                vis = {False, False, False, False, False, True}
                ChangeVisible(vis)
                txt_no1.Focus()
                txt_no1.Select()
            ' An empty or unknown code, such as the "" passed from RbVisible, hides every
            ' condition input.
            Case Else
                vis = {False, False, False, False, False, False}
                ChangeVisible(vis)
        End Select

    End Sub

    ''' <summary>
    ''' The start-date flag also drives cb_manual_cals, and the end-date flag drives cb_manual_clae,
    ''' so each calendar button appears only with its field.
    ''' </summary>
    Private Sub ChangeVisible(ByVal visi As Boolean())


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
        ' lbl_kara ends up visible whenever either range is shown, date (flag 2) or number (flag
        ' 5). This If decides its final state over the assignment above.
        If visi(2) = True Or visi(5) = True Then
            lbl_kara.Visible = True
        Else
            lbl_kara.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies the start number into the end number on leaving, so a single number becomes a
    ''' one-item range unless the end box is edited afterwards.
    ''' </summary>
    Private Sub txt_no1_Leave(sender As Object, e As EventArgs) Handles txt_no1.Leave
        txt_no2.Text = txt_no1.Text
    End Sub

    ''' <summary>
    ''' A header click on column 1 cancels the grid's own sort and sorts every row on columns 18 and
    ''' 19 instead. None or Descending becomes Ascending, and Ascending becomes Descending, so
    ''' repeated clicks alternate.
    ''' </summary>
    Private Sub fp_list_AutoSortingColumn(sender As Object, e As AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn


        If e.Column = 1 Then
            e.Cancel = True

            Dim status As FarPoint.Win.Spread.Model.SortIndicator = fps_list.Columns(e.Column).SortIndicator
            Dim sortInfos As SortInfo() = New SortInfo(1) {}
            If status = FarPoint.Win.Spread.Model.SortIndicator.None Or status = FarPoint.Win.Spread.Model.SortIndicator.Descending Then
                fps_list.Columns.Item(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending

                sortInfos(0) = New SortInfo(18, True)
                sortInfos(1) = New SortInfo(19, True)
            Else
                fps_list.Columns.Item(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending

                sortInfos(0) = New SortInfo(18, False)
                sortInfos(1) = New SortInfo(19, False)
            End If
            fps_list.SortRows(0, fps_list.RowCount(), sortInfos)
        End If

    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked


        Dim inputdata As String
        Dim ismanagenno As Long
        Dim isHidukeD As DateTime
        Dim ilCompanycd As Long
        Dim ilrow As Integer
        Dim ilFinishrow As Integer
        Dim findrow As Long

        If e.Column = 0 Then

            ' Shift-click checks every column-0 box between the anchor row and the clicked row,
            ' both ends included, in either direction. For example, anchor 7 and click 3 checks
            ' rows 7, 6, 5, 4 and 3. Only a plain click moves the anchor, so several shift-clicks
            ' all extend from the same row.
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

                ilrow = e.Row
                If il_lastclickedrow > ilrow Then
                    For i As Integer = il_lastclickedrow To ilrow Step -1
                        fps_list.Cells(i, 0).Value = True
                    Next
                Else
                    For i As Integer = il_lastclickedrow To ilrow
                        fps_list.Cells(i, 0).Value = True

                    Next

                End If

            Else

                il_lastclickedrow = e.Row
            End If


        ElseIf e.Column = 1 Then

            ' Columns 18, 17 and 19 together identify the record. They are read before the dialog
            ' opens because ue_query reloads the grid and row positions may change.
            ismanagenno = Convert.ToInt64(fps_list.Cells(e.Row, 18).Value)
            isHidukeD = Convert.ToDateTime(fps_list.Cells(e.Row, 17).Value)
            ilCompanycd = Convert.ToInt64(fps_list.Cells(e.Row, 19).Value)

            ' ShowDialog blocks until the detail form closes, and the grid is reloaded only after
            ' that.
            Dim frm As New frm_uketuke(ClsGloval)
            frm.ue_query(ismanagenno, isHidukeD, ClsGloval.gs_company, ilCompanycd)
            frm.ShowDialog()
            frm.Dispose()

            ue_query()

            ' Searches the reloaded rows for the same three key values, then makes that row active
            ' and scrolls it to the top. If no row matches, the view is left as ue_query set it.
            ilFinishrow = fps_list.RowCount - 1
            For findrow = 0 To ilFinishrow
                If fps_list.Cells(findrow, 18).Value = ismanagenno And isHidukeD = fps_list.Cells(findrow, 17).Value And _
                   ilCompanycd = fps_list.Cells(findrow, 19).Value Then
                    fps_list.ActiveRowIndex = findrow
                    fp_list.SetViewportTopRow(0, findrow)
                    Exit For
                End If
            Next

        End If


    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        Dim objclickedcol As Column


        ' Row-header clicks are ignored. A Ctrl+right-click on a column header opens cms_header at
        ' the mouse position, turned into screen coordinates, and only when tags is set. Any other
        ' cell click just moves the active row.
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then
            If Me.tags Is Nothing Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim pt As Point = fp_list.PointToScreen(New Point(e.X, e.Y))
                    Me.cms_header.Show(pt)


                End If
            End If
        Else

            fps_list.ActiveRowIndex = e.Row

        End If


    End Sub

    ''' <summary>
    ''' Removes Enter's default action while the grid or one of its children has focus, so Enter
    ''' movement comes only from fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()

        ' Input Set-up
        Dim im As New InputMap()

        ' Get the Spread control's InputMap object
        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)

        ' Map the Enter key to Action.None
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)

    End Sub


    ''' <summary>
    ''' Every edited cell sets column 20 of its row to 1 and raises mod_flg, leaving a per-row and a
    ''' form-wide record of changes for other code to read.
    ''' </summary>
    Private Sub fp_list_Change(sender As Object, e As ChangeEventArgs) Handles fp_list.Change

        fps_list.Cells(e.Row, 20).Value = 1
        mod_flg = True
    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown


        Dim rc As Integer
        Dim cc As Integer


        ' Enter leaves edit mode and moves right; from column 1 it wraps to column 0 of the next
        ' row, and in column 1 of the last row it stops. For example, (3,0) goes to (3,1) and
        ' (3,1) goes to (4,0).
        Select Case e.KeyData
            Case Keys.Enter

                fp_list.EditMode = False

                rc = fps_list.ActiveRowIndex
                cc = fps_list.ActiveColumnIndex
                If rc = fps_list.RowCount - 1 And cc = 1 Then
                    Exit Sub
                ElseIf cc = 1 Then
                    rc = rc + 1
                    cc = 0

                Else
                    cc = cc + 1

                End If

                fps_list.SetActiveCell(rc, cc)

                ' If the target cell is locked, the handler calls itself with the same Enter key
                ' and moves on again, so locked cells are skipped.
                If fps_list.Cells(rc, cc).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Detaches the editor KeyDown hook added in fp_list_EditModeOn. A new delegate for the same
    ''' method and instance compares equal, so RemoveHandler removes the earlier one.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        ' End Edit key event.
        RemoveHandler fp_list.EditingControl.KeyDown, New KeyEventHandler(AddressOf fp_list_KeyDown)
        If fps_list.RowCount <= 0 Then

        End If

    End Sub

    ''' <summary>
    ''' While a cell is being edited, its editing control gets the keystrokes, so the hook routes
    ''' Enter typed there through fp_list_KeyDown as well.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        ' When enter edit mode, process all keydown event.
        AddHandler fp_list.EditingControl.KeyDown, New KeyEventHandler(AddressOf fp_list_KeyDown)

    End Sub

    ''' <summary>
    ''' The product combo can be used only while its radio is checked. Unchecking it also clears the
    ''' selection (index -1), so no old choice stays behind as a filter.
    ''' </summary>
    Private Sub rb_syohin_CheckedChanged(sender As Object, e As EventArgs)

        If rb_syohin.Checked = True Then
            cmb_syohin.Enabled = True
        Else
            cmb_syohin.Enabled = False
            cmb_syohin.SelectedIndex = -1
        End If


    End Sub

    ''' <summary>
    ''' Same rule as rb_syohin for the cmb_syobun combo: enabled only while rb_syobun is checked,
    ''' and its selection is cleared on uncheck.
    ''' </summary>
    Private Sub rb_syobun_CheckedChanged(sender As Object, e As EventArgs)

        If rb_syobun.Checked = True Then
            cmb_syobun.Enabled = True
        Else
            cmb_syobun.Enabled = False
            cmb_syobun.SelectedIndex = -1

        End If

    End Sub

    Private Sub cmb_syohin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syohin.SelectedIndexChanged

        If cmb_syohin.SelectedIndex >= 0 Then

        End If

    End Sub

    Private Sub cmb_syobun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syobun.SelectedIndexChanged


        If cmb_syobun.SelectedIndex >= 0 Then

        End If

    End Sub

    ''' <summary>
    ''' Opens a modeless calendar 25 pixels below the top-left corner of dtp_s, preset to its
    ''' current text. Text that does not convert to a date is ignored and the calendar keeps its own
    ''' default. The chosen day comes back through Click_day to ukedates.
    ''' </summary>
    Private Sub cb_uke_calendars_Click(sender As Object, e As EventArgs) Handles cb_uke_calendars.Click

        Dim frm As New cmn.Frm_Calendar

        If dtp_s.Text = "" Then
        Else
            Try
                frm.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
            End Try

        End If
        frm.Location = dtp_s.PointToScreen(New Point(0, 25))
        AddHandler frm.Click_day, AddressOf ukedates
        frm.Show()
    End Sub

    ''' <summary>
    ''' Writes the picked day in yyyy/MM/dd form, the same form the calendar buttons read back with
    ''' Convert.ToDateTime.
    ''' </summary>
    Private Sub ukedates(ByVal dt As Date)


        dtp_s.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same calendar pattern as cb_uke_calendars, for the end field dtp_e, with ukedatee as the
    ''' callback.
    ''' </summary>
    Private Sub cb_uke_calendare_Click(sender As Object, e As EventArgs) Handles cb_uke_calendare.Click


        Dim frm As New cmn.Frm_Calendar

        If dtp_e.Text = "" Then
        Else
            Try
                frm.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
            End Try

        End If
        frm.Location = dtp_e.PointToScreen(New Point(0, 25))
        AddHandler frm.Click_day, AddressOf ukedatee
        frm.Show()

    End Sub

    Private Sub ukedatee(ByVal dt As Date)

        dtp_e.Text = dt.ToString("yyyy/MM/dd")

    End Sub
    ''' <summary>
    ''' Same calendar pattern for the condition start date dtp_hidukes, with manudates as the
    ''' callback.
    ''' </summary>
    Private Sub cb_manual_cals_Click(sender As Object, e As EventArgs) Handles cb_manual_cals.Click

        Dim frm As New cmn.Frm_Calendar

        If dtp_hidukes.Text = "" Then
        Else
            Try
                frm.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception
            End Try

        End If
        frm.Location = dtp_hidukes.PointToScreen(New Point(0, 25))
        AddHandler frm.Click_day, AddressOf manudates
        frm.Show()


    End Sub


    Private Sub manudates(ByVal dt As Date)


        dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")

    End Sub
    ''' <summary>
    ''' Same calendar pattern for the condition end date dtp_hidukee, with manudatee as the
    ''' callback.
    ''' </summary>
    Private Sub cb_manual_clae_Click(sender As Object, e As EventArgs) Handles cb_manual_clae.Click

        Dim frm As New cmn.Frm_Calendar

        If dtp_hidukee.Text = "" Then
        Else
            Try
                frm.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception
            End Try

        End If
        frm.Location = dtp_hidukee.PointToScreen(New Point(0, 25))
        AddHandler frm.Click_day, AddressOf manudatee
        frm.Show()
    End Sub

    Private Sub manudatee(ByVal dt As Date)

        dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Returns the SQL text only; nothing here runs it. Rows come from Buy paired with buy_detail
    ''' through the WHERE clause on Denno, den_toroku_dt and company_cd, with left joins for the
    ''' customer, dentype, three product-master slots and m_noshi.
    ''' </summary>
    Private Function CreateExportSQL() As String

        Dim strsql As String

        strsql = ""

        ' The first column joins the last character of company_cd, the entry date as yymmdd (style
        ' 12), denno zero-padded to six digits and row_no padded to two. For example, denno 123
        ' and row_no 5 give "000123" and "05". Longer numbers are kept whole.
        strsql = "SELECT right(buy.company_cd ,1) + " & vbCrLf
        strsql = strsql + "convert(nvarchar, buy.den_toroku_dt,12 ) + " & vbCrLf
        strsql = strsql + "case when len(cast(buy.denno as nvarchar)) >= 6 then " & vbCrLf
        strsql = strsql + "	cast(buy.denno as nvarchar) " & vbCrLf
        strsql = strsql + "	else REPLICATE('0',6 - len(cast(buy.denno as nvarchar))) + " & vbCrLf
        strsql = strsql + "	cast(buy.denno as nvarchar) end + " & vbCrLf
        strsql = strsql + "	case when len(cast( Buy_detail.row_no as nvarchar))>=2 then " & vbCrLf
        strsql = strsql + "	cast( Buy_detail.row_no as nvarchar) " & vbCrLf
        strsql = strsql + "	else replicate( '0', 2 - len(cast( Buy_detail.row_no as nvarchar))) + " & vbCrLf
        strsql = strsql + "	cast( Buy_detail.row_no as nvarchar) end 管理番号, Buy.company_cd 会社CD," & vbCrLf
        strsql = strsql + "	 Buy.Denno 受付番号, Buy.den_toroku_dt 受付日, Buy_detail.row_no 行番号," & vbCrLf
        strsql = strsql + "	 buy_detail.sort_no 入力順番," & vbCrLf

        strsql = strsql + "	 Buy.Customer_name as 依頼主名, " & vbCrLf
        strsql = strsql + "	Buy.Customer_kana as 依頼主ｶﾅ," & vbCrLf
        strsql = strsql + "	buy.customer_zip as 依頼主郵便番号, " & vbCrLf
        strsql = strsql + "	buy.customer_add1 + buy.customer_add2 as 依頼主住所1," & vbCrLf
        strsql = strsql + "	buy.customer_add3 as 依頼主住所2," & vbCrLf
        strsql = strsql + "	buy.customer_name2 as 依頼主会社様方," & vbCrLf
        strsql = strsql + "	buy.customer_tel as 依頼主電話番号," & vbCrLf
        strsql = strsql + "	buy.customer_fax as 依頼主FAX番号," & vbCrLf
        strsql = strsql + "	buy.customer_keitai as 依頼主携帯番号," & vbCrLf
        strsql = strsql + "	buy.customer_email as 依頼主email," & vbCrLf
        strsql = strsql + "	Buy.biko 依頼主欄備考," & vbCrLf
        strsql = strsql + "	Buy_detail.Customer_name as 届け先名, " & vbCrLf
        strsql = strsql + "	Buy_detail.Customer_kana as 届け先ｶﾅ," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_zip as 届け先郵便番号, " & vbCrLf
        strsql = strsql + "	Buy_detail.customer_add1 + Buy_detail.customer_add2 as 届け先住所1," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_add3 as 届け先住所2," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_name2 as 届け先会社様方," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_tel as 届け先電話番号," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_fax as 届け先FAX番号," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_keitai as 届け先携帯番号," & vbCrLf
        strsql = strsql + "	Buy_detail.customer_email as 届け先email," & vbCrLf



        ' Each product slot joins its own m_Syohin alias (ms1, ms2, ms3) on both product code and
        ' company, so each slot gets its own classification.
        strsql = strsql + "Buy_detail.syohin_id1 商品番号1," & vbCrLf
        strsql = strsql + "ms1.hinsyu_cd 商品分類1," & vbCrLf
        strsql = strsql + "Buy_detail.syohin_name1 商品名1, " & vbCrLf
        strsql = strsql + "Buy_detail.Syohin_su1 商品数量1," & vbCrLf
        strsql = strsql + "buy_detail.syohin_tanka1 商品単価1," & vbCrLf
        strsql = strsql + "buy_detail.syohin_amount1 商品金額1," & vbCrLf


        strsql = strsql + "Buy_detail.syohin_id2 商品番号2," & vbCrLf
        strsql = strsql + "ms2.hinsyu_cd 商品分類2, " & vbCrLf
        strsql = strsql + "Buy_detail.syohin_name2 商品名2, " & vbCrLf
        strsql = strsql + "Buy_detail.Syohin_su2 商品数量2," & vbCrLf
        strsql = strsql + "buy_detail.syohin_tanka2 商品単価2," & vbCrLf
        strsql = strsql + "buy_detail.syohin_amount2 商品金額2," & vbCrLf


        strsql = strsql + "Buy_detail.syohin_id3 商品番号3," & vbCrLf
        strsql = strsql + "ms3.hinsyu_cd 商品分類3," & vbCrLf
        strsql = strsql + "Buy_detail.syohin_name3 商品名3, " & vbCrLf
        strsql = strsql + "Buy_detail.Syohin_su3 商品数量3," & vbCrLf
        strsql = strsql + "buy_detail.syohin_tanka3 商品単価3," & vbCrLf
        strsql = strsql + "buy_detail.syohin_amount3 商品金額3," & vbCrLf

        ' Missing second and third amounts count as 0 in the product total, and the grand total
        ' adds soryo on top of that same sum.
        strsql = strsql + "buy_detail.syohin_amount1 + isnull( buy_detail.syohin_amount2, 0) + " & vbCrLf
        strsql = strsql + "isnull(buy_detail.syohin_amount3, 0) 商品合計金額," & vbCrLf
        strsql = strsql + "buy_detail.soryo 送料," & vbCrLf
        strsql = strsql + "buy_detail.syohin_amount1 + isnull( buy_detail.syohin_amount2, 0) + " & vbCrLf
        strsql = strsql + "isnull(buy_detail.syohin_amount3, 0) + buy_detail.soryo 総合計金額," & vbCrLf

        ' Style 111 gives yyyy/mm/dd text, matching the form used by the date fields on this
        ' screen.
        strsql = strsql + "convert(nvarchar, Buy_detail.hasou_dt, 111) 発送日 , " & vbCrLf
        strsql = strsql + "convert(nvarchar, buy_detail.haitatsu_kibo_dt, 111) 配達希望日 ," & vbCrLf
        strsql = strsql + "buy_detail.kibo_jikan 配達希望時間," & vbCrLf
        strsql = strsql + "buy_detail.tekiyo_cd 適用," & vbCrLf
        strsql = strsql + "noshi_name のし名称," & vbCrLf
        strsql = strsql + "buy_detail.print_su 印刷枚数," & vbCrLf
        strsql = strsql + "buy_detail.print_su_koguti 小口伝票印刷枚数," & vbCrLf

        strsql = strsql + "denname 送り状名称  " & vbCrLf
        strsql = strsql + " FROM Buy  left outer join Customer on " & vbCrLf
        strsql = strsql + " Customer.Customer_id = Buy.seikyu_cd and " & vbCrLf
        strsql = strsql + " Customer.company_cd = Buy.company_cd , " & vbCrLf


        strsql = strsql + " buy_detail " & vbCrLf
        strsql = strsql + " left outer join dentype on dentype.company_cd = buy_detail.company_cd and " & vbCrLf
        strsql = strsql + " buy_detail.dentype = dentype.dentype " & vbCrLf
        strsql = strsql + " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and" & vbCrLf
        strsql = strsql + " ms1.company_cd = buy_detail.company_cd  " & vbCrLf
        strsql = strsql + " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and" & vbCrLf
        strsql = strsql + " ms2.company_cd = buy_detail.company_cd  " & vbCrLf
        strsql = strsql + " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbCrLf
        strsql = strsql + " ms3.company_cd = buy_detail.company_cd left outer join m_noshi on" & vbCrLf
        strsql = strsql + " buy_detail.nosi = m_noshi.noshi_cd and buy_detail.company_cd = m_noshi.company_cd"

        strsql = strsql + " WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        strsql = strsql + "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        strsql = strsql + "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        ' Single quotes in the company code and is_querykbn are doubled, so each value is embedded
        ' as one SQL string literal.
        strsql = strsql + "( Buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and " & vbCrLf
        strsql = strsql + "  buy_detail.print_flg = '" & Replace(is_querykbn, "'", "''") & "' "

        strsql = strsql + " and buy.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and Buy_detail.dentype <> 999 "

        CreateExportSQL = strsql


    End Function


End Class
