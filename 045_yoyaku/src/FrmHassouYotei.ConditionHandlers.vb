' Event handlers for a shipment-schedule form: Enter-key navigation and date recalculation in the
' fp_list grid, and the search-condition panel above it. Pressing Enter moves across editable
' cells only while a cell editor is open, because EditModeOn attaches the key handler to that
' editor and EditModeOff removes it. EditModeOff also rewrites the row's column 2 date from column
' 4 and the lead days worked out by GetSyoyoNissu. The panel handlers store search choices in
' shared fields (is_custkbn, is_conkbn, is_querykbn), switch which input controls are visible, and
' then call ue_query. Calendar pop-ups write the chosen day back as yyyy/MM/dd text.
Imports System.Data.OleDb
Imports GrapeCity.Win.Buttons
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ExClass
Imports ExTextBoxs

Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' On Enter, moves to the next column, wraps to column 1 of the next row after column_maxNo,
    ''' and stays on the last row when already at its end. Because each recursive call reads the
    ''' active cell again, locked cells and button cells are skipped one at a time until an editable
    ''' cell is reached.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        Dim changerowNo, changecolomnNo As Integer
        Dim key As Keys = e.KeyData

        '押された際の処理
        If key = Keys.Enter Then
            'モードをもどしておく
            fp_list.EditMode = False
            changerowNo = fps_list.ActiveRowIndex
            changecolomnNo = fps_list.ActiveColumnIndex


            ' Example: on the last row at column_maxNo the row stays the same and the column
            ' becomes 1. On any other row at column_maxNo the row goes up by one and the column
            ' becomes 1.
            If changerowNo >= fps_list.RowCount - 1 And changecolomnNo = column_maxNo Then
                changerowNo = changerowNo
                changecolomnNo = 1
            ElseIf changecolomnNo = column_maxNo Then
                changerowNo = changerowNo + 1
                changecolomnNo = 1
            Else
                changecolomnNo += 1
            End If
            fps_list.SetActiveCell(changerowNo, changecolomnNo)

            ' The cell has already been made active, so the recursive call starts from it and
            ' moves one cell further. Return stops this call from also running the button-type
            ' test below.
            If fps_list.Cells(changerowNo, changecolomnNo).Locked Or fps_list.Columns(changecolomnNo).Locked Then
                fp_list_KeyDown(sender, e)
                Return
            End If

            ' Button cells are recognised by their lower-cased cell type name and skipped by the
            ' same recursion.
            Dim GetTypeName As String = fps_list.GetCellType(changerowNo, changecolomnNo).ToString.ToLower
            If GetTypeName = "buttoncelltype" Then
                fp_list_KeyDown(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when a cell editor closes and reacts to the column that was being edited: column 2 is
    ''' normalised, and columns 4 and 6 recalculate column 2.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff

        ' Matches the AddHandler in EditModeOn, so each editor has one KeyDown subscription only
        ' while it is open.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim ll_stock As Long = 0
        Dim ldt_hiduke As DateTime

        Select Case fps_list.ActiveColumnIndex
            Case 2
                ' An empty cell is left as it is and idt_date is not touched.
                If fps_list.Cells(fps_list.ActiveRowIndex, 2).Value Is Nothing Then
                ElseIf fps_list.Cells(fps_list.ActiveRowIndex, 2).Value.ToString = "0001/01/01" Then
                    fps_list.Cells(fps_list.ActiveRowIndex, 2).Value = Nothing
                Else
                    ' idt_date holds the most recent real date entered in column 2.
                    idt_date = Convert.ToDateTime(fps_list.Cells(fps_list.ActiveRowIndex, 2).Value)
                End If
            Case 4
                Try
                    ' ll_stock is Long and is passed to a ByRef Integer parameter, so VB converts
                    ' the value going in and copies the result back when the call ends. The result
                    ' is zero or a negative number of days.
                    GetSyoyoNissu(CStr(fps_list.Cells(fps_list.ActiveRowIndex, 28).Value), ll_stock, fps_list.ActiveRowIndex)

                    ' A column 4 value that cannot be converted throws here, and the empty Catch
                    ' leaves the row unchanged.
                    ldt_hiduke = CDate(fps_list.Cells(fps_list.ActiveRowIndex, 4).Value)

                    If fps_list.Cells(fps_list.ActiveRowIndex, 4).Value IsNot Nothing AndAlso _
                       fps_list.Cells(fps_list.ActiveRowIndex, 4).Value.ToString <> "" = True Then
                        ' Example: if GetSyoyoNissu returns -3, column 2 becomes the column 4 date
                        ' minus three days.
                        fps_list.Cells(fps_list.ActiveRowIndex, 2).Value = ldt_hiduke.AddDays(ll_stock)         '伝票日付
                        ' Column 24 is set to 1 and mod_flg is set to True to mark the row and the
                        ' form as changed.
                        fps_list.Cells(fps_list.ActiveRowIndex, 24).Value = 1
                        mod_flg = True
                    End If

                Catch ex As Exception

                End Try
            ' Column 6 runs the same recalculation because its value decides whether GetSyoyoNissu
            ' adds the extra morning days.
            Case 6
                Try
                    GetSyoyoNissu(CStr(fps_list.Cells(fps_list.ActiveRowIndex, 28).Value), ll_stock, fps_list.ActiveRowIndex)

                    ldt_hiduke = CDate(fps_list.Cells(fps_list.ActiveRowIndex, 4).Value)

                    If fps_list.Cells(fps_list.ActiveRowIndex, 4).Value IsNot Nothing AndAlso _
                       fps_list.Cells(fps_list.ActiveRowIndex, 4).Value.ToString <> "" = True Then
                        fps_list.Cells(fps_list.ActiveRowIndex, 2).Value = ldt_hiduke.AddDays(ll_stock)         '伝票日付
                        fps_list.Cells(fps_list.ActiveRowIndex, 24).Value = 1
                        mod_flg = True
                    End If

                Catch ex As Exception

                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Attaches fp_list_KeyDown to the cell editor so that Enter inside an open editor also moves
    ''' the cursor.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                ' IME input is turned off for the date columns and for the item and quantity
                ' columns that GetSyoyoNissu reads.
                Case 2, 4, 6, 14, 15, 16, 17, 18, 19
                    fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
            End Select
        End With

    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search_mi.Click
        ' Query kind "1" is used by this button. The sumi button uses "2", and ue_query reads the
        ' value.
        is_querykbn = "1"
        ue_query()
    End Sub


    Private Sub cb_search_sumi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search_sumi.Click
        is_querykbn = "2"
        ue_query()
    End Sub


    Private Sub txt_no1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_no1.Leave
        ' Leaving the first number box copies its value into the second box, so by default the
        ' range covers a single number.
        txt_no2.Text = txt_no1.Text
    End Sub


    ''' <summary>
    ''' Turns on the year and month range inputs and turns off the date pickers and their calendar
    ''' buttons. rb_dt2 does the opposite.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_dt1.CheckedChanged
        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True
        dtp_s.Enabled = False
        dtp_e.Enabled = False

        cb_uke_calendars.Enabled = False
        cb_uke_calendare.Enabled = False
    End Sub

    Private Sub rb_dt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_dt2.CheckedChanged
        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False
        dtp_s.Enabled = True
        dtp_e.Enabled = True

        cb_uke_calendars.Enabled = True
        cb_uke_calendare.Enabled = True
    End Sub


    ''' <summary>
    ''' Opens a new calendar form on each click and selects the day already in dtp_s when that text
    ''' parses as a date. Text that does not parse is ignored.
    ''' </summary>
    Private Sub cb_uke_calendars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_uke_calendars.Click
        Dim CalForm As New cmn.Frm_Calendar

        If dtp_s.Text = "" Then
        Else
            Try
                CalForm.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
            End Try
        End If

        ' Places the pop-up 25 pixels below the top-left corner of the date box.
        CalForm.Location = dtp_s.PointToScreen(New Point(0, 25))
        ' Click_day sends the chosen day to ukedates, which writes it into dtp_s.
        AddHandler CalForm.Click_day, AddressOf ukedates
        CalForm.Show()
    End Sub

    Private Sub ukedates(ByVal dt As Date)
        dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Works like cb_uke_calendars_Click, but for the end date box dtp_e.
    ''' </summary>
    Private Sub cb_uke_calendare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_uke_calendare.Click
        Dim CalForm As New cmn.Frm_Calendar

        If dtp_e.Text = "" Then
        Else
            Try
                CalForm.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
            End Try
        End If

        CalForm.Location = dtp_e.PointToScreen(New Point(0, 25))
        AddHandler CalForm.Click_day, AddressOf ukedatee
        CalForm.Show()
    End Sub

    Private Sub ukedatee(ByVal dt As Date)
        dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    'すべての発送指示を表示
    Private Sub rb_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Choosing "all" hides the condition panel and runs the query straight away with customer
        ' kind "1".
        Dim radioBtn As RadioButton = CType(sender, RadioButton)

        If radioBtn.Checked Then
            is_custkbn = "1"
            pnl_joken.Visible = False
            ue_query()
        End If
        ' This is set when the button is checked and also when it is unchecked.
        is_querykbn = "1"
    End Sub


    ''' <summary>
    ''' The other customer kinds show the condition panel and do not query. The Boolean array sets
    ''' the visibility of rb1 to rb10 in order.
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim radioBtn As RadioButton = CType(sender, RadioButton)

        If radioBtn.Checked Then
            is_custkbn = "2"
            pnl_joken.Visible = True

            RbVisible(New Boolean() {True, True, False, False, True, True, False, True, True, False})
        End If

    End Sub


    Private Sub rb_todoke_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim radioBtn As RadioButton = CType(sender, RadioButton)

        If radioBtn.Checked Then
            is_custkbn = "3"
            pnl_joken.Visible = True

            RbVisible(New Boolean() {True, True, True, True, True, True, True, False, True, True})
        End If

    End Sub


    Private Sub rb_seikyu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim radioBtn As RadioButton = CType(sender, RadioButton)

        If radioBtn.Checked Then
            is_custkbn = "4"
            pnl_joken.Visible = True

            RbVisible(New Boolean() {True, True, False, False, True, True, False, False, True, False})
        End If

    End Sub
    ''' <summary>
    ''' Applies the visibility flags. A condition button that is now hidden but still checked is
    ''' replaced by the default from the ini file, and a visible checked button applies its own
    ''' condition.
    ''' </summary>
    Private Sub RbVisible(ByVal vis() As Boolean)
        rb1.Visible = vis(0)
        rb2.Visible = vis(1)
        rb3.Visible = vis(2)
        rb4.Visible = vis(3)
        rb5.Visible = vis(4)
        rb6.Visible = vis(5)
        rb7.Visible = vis(6)
        rb8.Visible = vis(7)
        rb9.Visible = vis(8)
        rb10.Visible = vis(9)

        Dim AryRadioBtn() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}
        Dim ls_item As String

        For Each Rbtn As RadioButton In AryRadioBtn
            If Rbtn.Visible = False And Rbtn.Checked = True Then
                ls_item = "0"
                ' ls_item starts as "0". If the ini read leaves it unchanged, the Case Else branch
                ' clears the selection.
                cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", ls_item)

                ' Because the loop runs from rb1 to rb10, a replacement that comes later than the
                ' hidden button, such as rb5 or rb6, is reached by this loop and applied. A
                ' replacement that comes earlier, such as rb1, is not reached again by this loop.
                Select Case ls_item
                    Case "1"        '得意先・引取フラグ
                        rb5.Checked = True

                    Case "2"        '内容フラグ
                        rb1.Checked = True

                    Case "3"        '相手先フラグ
                        rb6.Checked = True

                    Case Else       'すべてのRBが見えない場合に発生
                        Rbtn.Checked = False
                        ChangeCondition("")
                End Select
            ElseIf Rbtn.Visible = True And Rbtn.Checked = True Then

                ' The condition key is the button name without its first two characters, for
                ' example "rb10" gives "10" and "rb5" gives "5".
                is_conkbn = Mid(Rbtn.Name, 3)      '条件区分
                ChangeCondition(is_conkbn)
            End If
        Next

        is_querykbn = "1"
    End Sub

    Private Sub RbCheckedChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim radioBtn As RadioButton = CType(sender, RadioButton)
        ' Gets the condition key from the sender's name in the same way as RbVisible and shows the
        ' input that matches it.
        is_conkbn = Mid(radioBtn.Name, 3)
        ChangeCondition(is_conkbn)
    End Sub


    ''' <summary>
    ''' Maps the condition key to the input controls to show and moves focus to the first of them.
    ''' Any other key, including "", hides every input.
    ''' </summary>
    Private Sub ChangeCondition(ByVal kbn As String)
        '入力欄　select
        Select Case kbn
            Case "1", "2", "5", "6", "8"
                ChangeVisible(New Boolean() {True, False, False, False, False, False})
                txt_sitei.Text = ""
                ' The keys that share the text box differ only in IME mode. Key "6" turns IME off,
                ' key "5" uses half-width katakana, and keys 1, 2 and 8 use hiragana.
                Select Case kbn
                    Case "6"    '文字一致（カナ）
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.Disable
                    Case "5"    '文字一致（コード）
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                    Case Else   '文字一致（漢字）
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.Hiragana
                End Select
                txt_sitei.Focus()
            Case "7", "10"   '契約納期・伝票日付
                ChangeVisible(New Boolean() {False, True, True, False, False, False})
                dtp_hidukes.Focus()
            Case "3"    '伝票区分
                ChangeVisible(New Boolean() {False, False, False, True, False, False})
                cbo_dentype.Focus()
            Case "4"    '摘要
                ChangeVisible(New Boolean() {False, False, False, False, True, False})
                cbo_tekiyo.Focus()
            Case "9"    '貸出票№
                ChangeVisible(New Boolean() {False, False, False, False, False, True})
                txt_no1.Focus()
            Case Else
                ChangeVisible(New Boolean() {False, False, False, False, False, False})
        End Select

    End Sub

    ''' <summary>
    ''' Index 0 is the text box, 1 the start date and its button, 2 the end date and its button, 3
    ''' the slip-type combo, 4 the summary combo, and 5 the two number boxes.
    ''' </summary>
    Private Sub ChangeVisible(ByVal visi() As Boolean)
        txt_sitei.Visible = visi(0)
        dtp_hidukes.Visible = visi(1) : cb_manual_cals.Visible = visi(1)
        dtp_hidukee.Visible = visi(2) : cb_manual_clae.Visible = visi(2) : lbl_kara.Visible = visi(2)
        cbo_dentype.Visible = visi(3)
        cbo_tekiyo.Visible = visi(4)
        txt_no1.Visible = visi(5) : txt_no2.Visible = visi(5)


        ' lbl_kara sits between the two ends of a range, so it is shown for a date range or a
        ' number range. This overrides the setting made from index 2 above.
        If visi(2) = True Or visi(5) = True Then
            lbl_kara.Visible = True
        Else
            lbl_kara.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Follows the same calendar pattern as cb_uke_calendars_Click, for the condition start date
    ''' dtp_hidukes.
    ''' </summary>
    Private Sub cb_manual_cals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_manual_cals.Click
        Dim CalForm As New cmn.Frm_Calendar

        If dtp_hidukes.Text = "" Then
        Else
            Try
                CalForm.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception
            End Try
        End If

        CalForm.Location = dtp_hidukes.PointToScreen(New Point(0, 25))
        AddHandler CalForm.Click_day, AddressOf manudates
        CalForm.Show()
    End Sub

    Private Sub manudates(ByVal dt As Date)
        dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Follows the same calendar pattern, for the condition end date dtp_hidukee.
    ''' </summary>
    Private Sub cb_manual_clae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_manual_clae.Click
        Dim CalForm As New cmn.Frm_Calendar

        If dtp_hidukee.Text = "" Then
        Else
            Try
                CalForm.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception
            End Try
        End If

        CalForm.Location = dtp_hidukee.PointToScreen(New Point(0, 25))
        AddHandler CalForm.Click_day, AddressOf manudatee
        CalForm.Show()
    End Sub
    Private Sub manudatee(ByVal dt As Date)
        dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    Private Sub rb_syohin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_syohin.Checked = True Then
            cmb_syohin.Enabled = True
            is_querykbn = "1"
        Else
            cmb_syohin.Enabled = False
            ' Clearing the selection to -1 does not set is_querykbn, because
            ' cmb_syohin_SelectedIndexChanged reacts only to index 0 or higher.
            cmb_syohin.SelectedIndex = -1
        End If
    End Sub


    Private Sub rb_syobun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_syobun.Checked = True Then
            cmb_syobun.Enabled = True
            is_querykbn = "1"
        Else
            cmb_syobun.Enabled = False
            cmb_syobun.SelectedIndex = -1
        End If
    End Sub


    Private Sub cmb_syohin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_syohin.SelectedIndexChanged
        ' Only a real selection marks the query kind as "1". The -1 reset from rb_syohin does not.
        If cmb_syohin.SelectedIndex >= 0 Then
            is_querykbn = "1"
        End If
    End Sub

    Private Sub cmb_syobun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_syobun.SelectedIndexChanged
        If cmb_syobun.SelectedIndex >= 0 Then
            is_querykbn = "1"
        End If
    End Sub

    ''' <summary>
    ''' Returns lead days as a negative number in li_nissu. It adds up the weight of the row's three
    ''' item and quantity pairs, looks up the days for that weight, and adds the morning days when
    ''' column 6 is between 1 and 11.
    ''' </summary>
    Private Sub GetSyoyoNissu(ByVal dentype As String, ByRef li_nissu As Integer, ByVal row As Long)
        Dim ll_count As Long
        Dim ls_hiduke As String
        Dim li_jyuryo, ldc_jyuryo, ldc_suryo As Decimal
        Dim li_gozen As Integer
        Dim ls_group, ls_itemcd As String

        Try
            ls_hiduke = "'" & Convert.ToDateTime(fps_list.Cells(row, 4).Value).ToString("yyyy/MM/dd") & "' "
        Catch ex As Exception
            ls_hiduke = Nothing
        End Try
        If ls_hiduke.Trim = "'0001/01/01'" Then ls_hiduke = Nothing

        Dim Clssyo As New cls.Cls_syohin
        li_jyuryo = 0
        ' The first pair (columns 14 and 15) also gives the shipping group. When the item is not
        ' found, the group is "" and its weight is 0.
        ls_itemcd = CStr(fps_list.Cells(row, 14).Value)
        ldc_suryo = cmn.cmnModule.BlankCheckValue(fps_list.Cells(row, 15).Value, cmn.cmnModule.TypeS.Num)
        If Clssyo.SearchKeySyohin(ls_itemcd, GlovalValiable.ClsGloval.gs_company, Nothing, Nothing) = True Then
            ls_group = Clssyo.SoryoGroup

            ldc_jyuryo = Clssyo.SyohinJuryo
            ' The weight of a line is the unit weight times the quantity. Example: 2.5 × 4 = 10.
            ldc_jyuryo = ldc_jyuryo * ldc_suryo
        Else
            ls_group = ""
            ldc_jyuryo = 0
        End If
        li_jyuryo = li_jyuryo + ldc_jyuryo


        ' The second pair (columns 16 and 17) adds to the weight only and leaves the group
        ' unchanged.
        ls_itemcd = CStr(fps_list.Cells(row, 16).Value)
        ldc_suryo = cmn.cmnModule.BlankCheckValue(fps_list.Cells(row, 17).Value, cmn.cmnModule.TypeS.Num)
        If Clssyo.SearchKeySyohin(ls_itemcd, GlovalValiable.ClsGloval.gs_company, Nothing, Nothing) = True Then

            ldc_jyuryo = Clssyo.SyohinJuryo
            ldc_jyuryo = ldc_jyuryo * ldc_suryo
        Else
            ldc_jyuryo = 0
        End If
        li_jyuryo = li_jyuryo + ldc_jyuryo


        ' The third pair (columns 18 and 19) adds to the weight in the same way. Example: 10 + 3 +
        ' 0 = 13 for three items.
        ls_itemcd = CStr(fps_list.Cells(row, 18).Value)
        ldc_suryo = cmn.cmnModule.BlankCheckValue(fps_list.Cells(row, 19).Value, cmn.cmnModule.TypeS.Num)
        If Clssyo.SearchKeySyohin(ls_itemcd, GlovalValiable.ClsGloval.gs_company, Nothing, Nothing) = True Then

            ldc_jyuryo = Clssyo.SyohinJuryo
            ldc_jyuryo = ldc_jyuryo * ldc_suryo
        Else
            ldc_jyuryo = 0
        End If
        li_jyuryo = li_jyuryo + ldc_jyuryo


        ' The lookup takes column 12, the total weight, the group, the slip type and the company.
        ' When nothing matches, both day counts are 0.
        If Clssyo.SearchKeyNissu(CStr(fps_list.Cells(row, 12).Value), li_jyuryo, ls_group, dentype, GlovalValiable.ClsGloval.gs_company, Nothing, Nothing) = True Then
            ' The day counts are negated so that the caller's AddDays moves the date earlier.
            li_nissu = cmn.cmnModule.BlankCheckValue(Clssyo.SyoyoNissu, cmn.cmnModule.TypeS.Num) * -1
            li_gozen = cmn.cmnModule.BlankCheckValue(Clssyo.GozenNissu, cmn.cmnModule.TypeS.Num) * -1
        Else
            li_nissu = 0
            li_gozen = 0
        End If

        ll_count = 0
        Try
            ll_count = cmn.cmnModule.BlankCheckValue(fps_list.Cells(row, 6).Value, cmn.cmnModule.TypeS.Num)
        Catch ex As Exception
            ll_count = 0
        End Try

        ' Example: SyoyoNissu 2 and GozenNissu 1 give -3 when column 6 is 9, and -2 when column 6
        ' is 14 or unreadable.
        If ll_count >= 1 And ll_count <= 11 Then
            li_nissu = li_nissu + li_gozen
        End If
    End Sub


End Class
