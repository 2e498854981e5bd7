' Provides the event logic for a form that searches rows into the fp_list Spread grid, edits the
' number in column 4 and saves it to print_status.den_toiawase. The radio button handlers share
' state through is_custkbn, is_conkbn and is_querykbn. RbVisible, ChangeCondition and
' ChangeVisible then decide which radios and condition inputs are shown. Grid editing works in
' pairs: EditModeOn stores the old column 4 value and hooks Enter navigation, and EditModeOff
' unhooks it and may renumber later rows through SetToiawase. ue_update writes every row in one
' transaction, clears mod_flg and re-runs ue_query. InitialSetup fills the combos and default
' dates and restores the panel for the current is_custkbn.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.MakeTables
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports GrapeCity.Win.MultiRow


Partial Public Class frm_toiawase_set
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin




    '2018/04/26

    ''' <summary>
    ''' 全てラジオボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs)
        ' Checking this radio picks customer kind "1", hides the condition panel and runs the
        ' query at once, because this kind has no conditions to enter.
        If DirectCast(sender, RadioButton).Checked Then
            is_custkbn = "1"
            pnl_joken.Visible = False

            Call ue_query()
        End If
        ' This runs even when the event fires for the radio being unchecked, so any change of this
        ' radio resets the query mode to "1".
        is_querykbn = "1"

    End Sub
    ''' <summary>
    ''' ラジオボタンの表示非表示
    ''' </summary>
    ''' <param name="vis"></param>
    ''' <remarks></remarks>
    Private Sub RbVisible(ByVal vis() As Boolean)


        ' The array must hold at least ten entries, because index n-1 controls rbn.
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

        ' If the checked radio has just been hidden, a fallback is chosen from the ini file.
        ' searchflg "1" selects rb5, "2" selects rb1, "3" selects rb6. Any other value unchecks
        ' the radio and hides every condition input.
        For Each rb As RadioButton In {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}
            If rb.Visible = False And rb.Checked Then
                Dim searchflg As String = "0"
                Call GetIniFile("TYUMONSYO", "searchflg", searchflg)
                Select Case searchflg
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
            ElseIf rb.Visible = True And rb.Checked Then

                ' Mid from position 3 drops the "rb" prefix, so "rb10" yields "10", which is the
                ' condition code that ChangeCondition expects.
                Dim name As String = rb.Name

                is_conkbn = Mid(name, 3)

                Call ChangeCondition(is_conkbn)
            End If
        Next

        ' Any change of radio visibility returns the query mode to "1".
        is_querykbn = "1"
    End Sub
    ''' <summary>
    ''' 商品選択ラジオボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs)
        ' Customer kind "2" hides rb3, rb4, rb7 and rb10; the array is in rb1..rb10 order.
        If DirectCast(sender, RadioButton).Checked Then

            is_custkbn = "2"

            pnl_joken.Visible = True

            Dim vis() As Boolean = {True, True, False, False, True, True, False, True, True, False}
            RbVisible(vis)

        End If

    End Sub
    ''' <summary>
    ''' 届け先ラジオボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs)
        If DirectCast(sender, RadioButton).Checked Then

            ' Customer kind "3" shows every condition radio except rb8.
            is_custkbn = "3"
            pnl_joken.Visible = True

            Dim vis() As Boolean = {True, True, True, True, True, True, True, False, True, True}

            Call RbVisible(vis)

        End If
    End Sub
    ''' <summary>
    ''' 請求先ラジオボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs)
        If DirectCast(sender, RadioButton).Checked Then

            ' Customer kind "4" hides rb3, rb4, rb7, rb8 and rb10.
            is_custkbn = "4"
            pnl_joken.Visible = True

            Dim vis() As Boolean = {True, True, False, False, True, True, False, False, True, False}
            Call RbVisible(vis)
        End If
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs)
        ' Sets query mode "1" before querying; the sumi button below uses "2" and the mi button
        ' uses "1", and ue_query reads is_querykbn to choose between them.
        is_querykbn = "1"
        Call ue_query()
    End Sub

    Private Sub cb_search_sumi_Click(sender As Object, e As EventArgs) Handles cb_search_sumi.Click
        is_querykbn = "2"
        Call ue_query()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cb_search_mi.Click
        is_querykbn = "1"
        Call ue_query()
    End Sub

    Private Sub RbCheckedChange(sender As Object, e As EventArgs)
        Dim name As String = (DirectCast(sender, RadioButton)).Name

        ' The shared handler for the condition radios takes the code from the radio's name, in the
        ' same way as RbVisible.
        is_conkbn = Mid(name, 3)

        Call ChangeCondition(is_conkbn)

    End Sub

    Private Sub ChangeCondition(kbn As String)

        Dim vis() As Boolean

        Select Case kbn

            ' Codes 1, 2, 5, 6 and 8 use the single free-text box. The IME mode is chosen per
            ' code: code 6 disables the IME, code 5 forces half-width katakana, and the others use
            ' hiragana. The box is cleared and focused so typing can start at once.
            Case "1", "2", "5", "6", "8"    '指定入力
                vis = {True, False, False, False, False, False}
                Call ChangeVisible(vis)
                txt_sitei.Text = ""
                Select Case kbn
                    Case "6"
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.Disable
                    Case "5"
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.Hiragana
                End Select
                txt_sitei.Focus()

            ' Codes 7 and 10 show both date pickers and their calendar buttons, so a start and an
            ' end date can be entered.
            Case "7", "10"   '範囲　日付入力
                vis = {False, True, True, False, False, False}
                Call ChangeVisible(vis)
                dtp_hidukes.Focus()
            Case "3"   '範囲　伝票種別
                vis = {False, False, False, True, False, False}
                Call ChangeVisible(vis)
                cbo_dentype.Focus()
            Case "4"   '範囲　摘要
                vis = {False, False, False, False, True, False}
                Call ChangeVisible(vis)
                cbo_tekiyo.Focus()
            Case "9"   '範囲　伝票番号
                vis = {False, False, False, False, False, True}
                Call ChangeVisible(vis)
                txt_no1.Focus()

            ' An unknown or empty code, such as "" at startup, hides every condition input.
            Case Else
                vis = {False, False, False, False, False, False}
                Call ChangeVisible(vis)
                Exit Sub
        End Select


    End Sub

    ''' <summary>
    ''' The array needs six entries. They are: 0 for the text box, 1 for the start date with its
    ''' button, 2 for the end date with its button, 3 for the slip-type combo, 4 for the tekiyo
    ''' combo and 5 for the two number boxes.
    ''' </summary>
    Private Sub ChangeVisible(visi() As Boolean)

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

        ' The separator label is set again here, so it ends up shown for either range: the dates
        ' (index 2) or the numbers (index 5).
        If visi(2) Or visi(5) Then
            lbl_kara.Visible = True
        Else
            lbl_kara.Visible = False
        End If

    End Sub

    Private Sub txt_no1_Leave(sender As Object, e As EventArgs) Handles txt_no1.Leave
        ' Leaving the first number box copies its value to the second, so a single number becomes
        ' a one-item range until the end is changed.
        txt_no2.Text = txt_no1.Text

    End Sub

#Region "リスト"

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Clicks on the row header do nothing. A click on a column header opens cms_header only
        ' with Ctrl plus the right button, and only once tags is set. A click on a data cell makes
        ' its row the active row.
        If e.RowHeader Then
            Exit Sub
        End If
        If e.ColumnHeader Then
            If tags Is Nothing Then
                Exit Sub
            End If
            If My.Computer.Keyboard.CtrlKeyDown Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If
        Else
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub

    '２０１９追加
    Private Sub EnterKeyOff()
        '入力モードを取得
        Dim im As New InputMap

        ' Enter is mapped to no action while focus is anywhere inside the grid, so the grid's own
        ' Enter handling is off and fp_list_KeyDown does the moving while editing.
        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)

        '入力モード設定（キー入力・編集許可時）
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub
    Private Sub fp_list_Change(sender As Object, e As ChangeEventArgs) Handles fp_list.Change

        ' Column 22 is a hidden per-row change marker; mod_flg records that the sheet has unsaved
        ' edits.
        fps_list.Cells(e.Row, 22).Value = 1
        mod_flg = True

    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs)


        ' Only Enter is handled. Edit mode is ended first so the typed value is committed, which
        ' raises EditModeOff, before the cell moves.
        Select Case e.KeyData

            Case Keys.Return

                fp_list.EditMode = False

                '現在のアクティブセルの座標を取得
                Dim row As Integer = fps_list.ActiveRowIndex
                Dim col As Integer = fps_list.ActiveColumnIndex

                ' In the number column (4), Enter moves down one row and stays in column 4. On the
                ' last row it stays in place. In any other column it moves one column to the
                ' right.
                If row < fps_list.RowCount - 1 And col = 4 Then
                    '次の行の同じ列へ移動する
                    row = row + 1
                    col = 4
                ElseIf col = 4 And row = fps_list.RowCount - 1 Then
                    row = row
                    col = 4

                Else
                    col = col + 1
                End If


                'アクティブセルを移動する
                fps_list.SetActiveCell(row, col)

                '移動したセルがロックされていた時は、
                'さらに右隣のセルへ再度移動する
                If fps_list.Cells(row, col).Locked Then
                    ' The same handler runs again from the new cell, so locked cells are skipped
                    ' until an unlocked one is reached. For column 4 this moves down, not right.
                    fp_list_KeyDown(sender, e)
                End If


        End Select

    End Sub

    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff


        Dim beca As System.Windows.Forms.KeyEventHandler


        beca = AddressOf Me.fp_list_KeyDown

        ' This removes the KeyDown hook added in fp_list_EditModeOn, so the handler is attached
        ' only while a cell is being edited and is not added twice.
        RemoveHandler fp_list.EditingControl.KeyDown, beca

        Dim col As Integer = fps_list.ActiveColumnIndex

        ' Renumbering is considered only for column 4, only when the new value is not empty, and
        ' only when it differs from the value stored as maeval when editing began.
        If col = 4 Then

            If fps_list.Cells(fps_list.ActiveRowIndex, 4).Value Is Nothing Then
            ElseIf fps_list.Cells(fps_list.ActiveRowIndex, 4).Value = "" Then

            Else
                If maeval <> fps_list.Cells(fps_list.ActiveRowIndex, 4).Value Then
                    If is_querykbn = "1" Then

                        Dim res As DialogResult
                        ' In either query mode the outcome is the same. The chk_saiban checkbox
                        ' alone decides whether the following rows are renumbered.
                        If chk_saiban.Checked Then
                            res = DialogResult.Yes
                        Else
                            res = DialogResult.No
                        End If

                        If res = DialogResult.Yes Then

                            ' The arguments are the edited row, the numbering kind from hidden
                            ' column 27, the new number from column 4 and the slip type from
                            ' column 6. These cells must not be Nothing, because ToString is
                            ' called on them.
                            Call SetToiawase(fps_list.ActiveRowIndex, fps_list.Cells(fps_list.ActiveRowIndex, 27).Value.ToString, fps_list.Cells(fps_list.ActiveRowIndex, 4).Value.ToString, fps_list.Cells(fps_list.ActiveRowIndex, 6).Value.ToString)

                        End If

                    Else


                        Dim res As DialogResult
                        If chk_saiban.Checked Then
                            res = DialogResult.Yes
                        Else
                            res = DialogResult.No
                        End If

                        If res = DialogResult.Yes Then

                            Call SetToiawase(fps_list.ActiveRowIndex, fps_list.Cells(fps_list.ActiveRowIndex, 27).Value.ToString, fps_list.Cells(fps_list.ActiveRowIndex, 4).Value.ToString, fps_list.Cells(fps_list.ActiveRowIndex, 6).Value.ToString)

                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Numbers the rows below row that have the same slip type (column 6), starting one above the
    ''' given number. Rows with a different type are skipped and do not use up a number. An unlisted
    ''' kbn leaves the grid unchanged. Convert.ToInt64 throws if anything other than digits is left
    ''' after the hyphens are removed.
    ''' </summary>
    Private Sub SetToiawase(row As Integer, kbn As String, no As String, dentype As String)

        Select Case kbn

            Case "1"

                ' For kbn "1", hyphens are removed and at most the first 11 digits are kept. Each
                ' new value gets a check digit from checkdigit appended. Example: "1234-5678-9012"
                ' becomes 12345678901, so the next matching row gets "12345678902" plus its check
                ' digit.
                no = no.Replace("-", "")

                If no.Length >= 11 Then
                    no = no.Substring(0, 11)
                End If

                Dim intno As Int64 = Convert.ToInt64(no)
                Dim cnt As Int64

                cnt = 1

                For i As Integer = row + 1 To fps_list.RowCount - 1

                    If fps_list.Cells(i, 6).Value.ToString = dentype Then

                        fps_list.Cells(i, 4).Value = (intno + cnt).ToString & checkdigit(kbn, (intno + cnt).ToString)

                        cnt += 1
                    End If

                Next i

            Case "10", "2", "9"

                ' For kbn "10", "2" and "9", the last character is treated as the check digit and
                ' dropped before counting. Example: "123456789" becomes 12345678, and the next
                ' matching row gets "12345679" plus its check digit.
                no = no.Replace("-", "")
                no = no.Substring(0, no.Length - 1)

                Dim intno As Int64 = Convert.ToInt64(no)
                Dim cnt As Int64

                cnt = 1

                For i As Integer = row + 1 To fps_list.RowCount - 1

                    If fps_list.Cells(i, 6).Value.ToString = dentype Then

                        fps_list.Cells(i, 4).Value = (intno + cnt).ToString & checkdigit(kbn, (intno + cnt).ToString)

                        cnt += 1
                    End If

                Next i


            ' For kbn "5" there is no check digit; values are zero-padded to 10 characters.
            ' Example: "0000000123" gives "0000000124" on the next matching row.
            Case "5"

                no = no.Replace("-", "")
                Dim intno As Int64 = Convert.ToInt64(no)

                Dim cnt As Int64
                cnt = 1
                For i As Integer = row + 1 To fps_list.RowCount - 1

                    If fps_list.Cells(i, 6).Value.ToString = dentype Then

                        fps_list.Cells(i, 4).Value = (intno + cnt).ToString.PadLeft(10, "0"c)

                        cnt = cnt + 1
                    End If

                Next i
        End Select
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        Dim beca As System.Windows.Forms.KeyEventHandler


        beca = AddressOf Me.fp_list_KeyDown

        ' KeyDown is hooked on the editing control itself, because keys typed during editing go to
        ' that control and not to the grid. It is removed again in fp_list_EditModeOff.
        AddHandler fp_list.EditingControl.KeyDown, beca

        With fp_list.ActiveSheet


            Dim col As Integer = .ActiveColumnIndex

            ' For the number column the IME is turned off so digits go in directly. The current
            ' value is saved as maeval so that EditModeOff can tell whether it changed.
            If col = 4 Then
                fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Off

                maeval = CStr(fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value)
            End If

        End With

    End Sub

    Private Sub rb_syohin_CheckedChanged(sender As Object, e As EventArgs)

        ' Choosing this radio enables the product combo and sets the query mode to "1". Leaving it
        ' disables the combo and clears its selection, so an old product choice cannot still
        ' apply.
        If rb_syohin.Checked Then
            cmb_syohin.Enabled = True
            is_querykbn = "1"

        Else
            cmb_syohin.Enabled = False
            cmb_syohin.SelectedIndex = -1

        End If
    End Sub

    ''' <summary>
    ''' This is the same enable/clear pairing as rb_syohin, but for the product-category combo.
    ''' </summary>
    Private Sub rb_syobun_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syobun.Checked Then
            cmb_syobun.Enabled = True
            is_querykbn = "1"
        Else
            cmb_syobun.Enabled = False
            cmb_syobun.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmb_syohin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syohin.SelectedIndexChanged

        ' Only a real selection resets the query mode. Clearing the combo to -1 from the radio
        ' handler does not.
        If cmb_syohin.SelectedIndex >= 0 Then
            is_querykbn = "1"
        End If


    End Sub

    Private Sub cmb_syobun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syobun.SelectedIndexChanged

        If cmb_syobun.SelectedIndex >= 0 Then
            is_querykbn = "1"
        End If


    End Sub

    ''' <summary>
    ''' Each click opens a new calendar form, placed 25 pixels below the top-left of dtp_s in screen
    ''' coordinates. It is preselected with the box's date when that text parses; text that does not
    ''' parse is ignored and the calendar keeps its own default.
    ''' </summary>
    Private Sub cb_uke_calendars_Click(sender As Object, e As EventArgs) Handles cb_uke_calendars.Click
        Dim dt_Calendar As New cmn.Frm_Calendar

        If dtp_s.Text = "" Then

        Else
            Try
                dt_Calendar.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception

            End Try
        End If
        dt_Calendar.Location = dtp_s.PointToScreen(New Point(0, 25))
        ' The picked day is written back through ukedates in yyyy/MM/dd form, the same format that
        ' InitialSetup uses.
        AddHandler dt_Calendar.Click_day, AddressOf ukedates
        dt_Calendar.Show()

    End Sub

    Private Sub ukedates(ByVal dt As Date)
        dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' This mirrors cb_uke_calendars_Click for the end date box dtp_e, writing back through
    ''' ukedatee.
    ''' </summary>
    Private Sub cb_uke_calendare_Click(sender As Object, e As EventArgs) Handles cb_uke_calendare.Click
        Dim dt_Calendar As New cmn.Frm_Calendar

        If dtp_e.Text = "" Then

        Else
            Try
                dt_Calendar.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception

            End Try
        End If
        dt_Calendar.Location = dtp_e.PointToScreen(New Point(0, 25))
        AddHandler dt_Calendar.Click_day, AddressOf ukedatee
        dt_Calendar.Show()

    End Sub

    Private Sub ukedatee(ByVal dt As Date)
        dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' This is the calendar for the start of the date-range condition (codes 7 and 10), writing
    ''' back through manudates.
    ''' </summary>
    Private Sub cb_manual_cals_Click(sender As Object, e As EventArgs) Handles cb_manual_cals.Click
        Dim dt_Calendar As New cmn.Frm_Calendar

        If dtp_hidukes.Text = "" Then

        Else
            Try
                dt_Calendar.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception

            End Try
        End If
        dt_Calendar.Location = dtp_hidukes.PointToScreen(New Point(0, 25))
        AddHandler dt_Calendar.Click_day, AddressOf manudates
        dt_Calendar.Show()

    End Sub

    Private Sub manudates(ByVal dt As Date)
        dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' This is the calendar for the end of the date-range condition, writing back through
    ''' manudatee.
    ''' </summary>
    Private Sub cb_manual_clae_Click(sender As Object, e As EventArgs) Handles cb_manual_clae.Click
        Dim dt_Calendar As New cmn.Frm_Calendar

        If dtp_hidukee.Text = "" Then

        Else
            Try
                dt_Calendar.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception

            End Try
        End If
        dt_Calendar.Location = dtp_hidukee.PointToScreen(New Point(0, 25))
        AddHandler dt_Calendar.Click_day, AddressOf manudatee
        dt_Calendar.Show()

    End Sub

    Private Sub manudatee(ByVal dt As Date)
        dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Returns False without changing anything if the connection cannot be set up or opened.
    ''' Otherwise every grid row is updated in one transaction, so a failure on any row rolls back
    ''' all the rows before it.
    ''' </summary>
    Private Function ue_update() As Boolean

        Dim sql As String = ""


        Dim buy As New cls.str_buy

        Dim cnn As New OleDbConnection
        If MSSSqlConnect(cnn, True) = False Then
            Return False
        End If

        Try
            cnn.Open()
        Catch ex As Exception
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
            Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim tran As OleDbTransaction
        tran = cnn.BeginTransaction
        Try
            For i As Integer = 0 To fps_list.RowCount - 1

                sql = ""

                Dim kanri_no As Int64

                Dim denno As String = ""

                ' Column 0 holds kanri_no and must convert to Int64. Column 4 is read through
                ' BlankCheckValue before being written, and single quotes are doubled so the value
                ' stays inside its SQL string literal.
                kanri_no = Convert.ToInt64(fps_list.Cells(i, 0).Value)
                denno = BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Str).ToString

                sql = " Update print_status "

                sql = sql & " SET den_toiawase = '" & denno.Replace("'", "''") & "' "

                sql = sql & " WHERE ( print_status.kanri_no = " & kanri_no.ToString & " ) AND  "

                sql = sql & " ( print_status.company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "' )   ;"

                ' On failure the transaction is rolled back and False is returned. The Finally
                ' block below also runs on this return and closes the connection if it is still
                ' open.
                If MySqlUpdateTransaction(sql, cnn, tran, True) = False Then
                    MessageBox.Show("発送日の更新に失敗しました。")
                    tran.Rollback()
                    If cnn.State = ConnectionState.Open Then
                        cnn.Close()
                    End If
                    Return False
                End If

            Next i

            tran.Commit()

        Catch ex As Exception
            tran.Rollback()

            MessageBox.Show(ex.Message)
            Return False
        Finally
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
        End Try

        ' This point is reached only after a commit. The wait message is shown, the unsaved-edits
        ' flag is cleared and the list is re-queried, so the grid shows what was stored.
        cnn.Dispose()

        sWaitTime(1000, "保存しました")

        mod_flg = False

        Call ue_query()

        Return True

    End Function

    Private Sub InitialSetup()

        ' An unset gdt_season is equal to Nothing (the default Date). In that case the year and
        ' months come from today and the start date is the first of this month. Otherwise the
        ' range runs from the season date up to today.
        If ClsGloval.gdt_season = Nothing Then
            mtb_y.Text = Date.Today.Year.ToString
            mtb_ms.Text = Date.Today.Month.ToString("00")
            mtb_me.Text = mtb_ms.Text
            dtp_s.Text = Date.Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = Date.Today.Month.ToString("00")
            dtp_s.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")

        End If


        ' The start of the date-range condition follows the same rule: the season date if set,
        ' otherwise today.
        dtp_hidukes.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = Date.Today.Date.ToString("yyyy/MM/dd")

        ' The lookup combos are filled before the condition inputs are reset, so the slip-type and
        ' tekiyo combos have entries before they can be shown.
        Call GetTekiyo()

        Call GetDentype()

        Call GetSyohin()

        Call GetSyohin_bun()

        Call ChangeCondition("")

        ' The ini searchflg preselects a default condition radio and applies it straight away.
        ' When searchflg is missing or unknown, every condition input stays hidden.
        Dim searchflg As String = "0"
        Call GetIniFile("TYUMONSYO", "searchflg", searchflg)
        Select Case searchflg
            Case "1"
                rb5.Checked = True

                Call ChangeCondition("5")

            Case "2"
                rb1.Checked = True
                Call ChangeCondition("1")
            Case "3"
                rb6.Checked = True

                Call ChangeCondition("6")
        End Select

        ' This restores the panel and radio visibility for the current customer kind, using the
        ' same arrays as the radio handlers. Kind "1" hides the panel.
        Select Case is_custkbn
            Case "1"
                pnl_joken.Visible = False
            Case "2"
                pnl_joken.Visible = True
                Dim vis() As Boolean = {True, True, False, False, True, True, False, True, True, False}
                RbVisible(vis)
            Case "3"
                pnl_joken.Visible = True
                Dim vis() As Boolean = {True, True, True, True, True, True, True, False, True, True}
                RbVisible(vis)
            Case "4"
                pnl_joken.Visible = True
                Dim vis() As Boolean = {True, True, False, False, True, True, False, False, True, False}
                RbVisible(vis)
        End Select

        '2018/04/5

        fps_list.Columns(19).Visible = False
        ' Columns 19 to 27 are hidden helper columns. They include the change marker (22) and the
        ' numbering kind (27) used elsewhere in this code.
        fps_list.Columns(20).Visible = False
        fps_list.Columns(21).Visible = False
        fps_list.Columns(22).Visible = False
        fps_list.Columns(23).Visible = False
        fps_list.Columns(24).Visible = False
        fps_list.Columns(25).Visible = False
        fps_list.Columns(26).Visible = False
        fps_list.Columns(27).Visible = False

    End Sub


    ''' <summary>
    ''' On query failure the combo is left empty. On success a blank entry is added first to both
    ''' TekiyoList and the combo, then one code/name pair per row, so positions in the two are added
    ''' together.
    ''' </summary>
    Private Sub GetTekiyo()

        Dim ds As New DataSet
        Dim sql As String

        cbo_tekiyo.Items.Clear()

        '摘要ファイルから取得
        sql = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf
        sql = sql & "( company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "' ) ORDER BY tekiyo_cd"

        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        TekiyoList.Add("")
        cbo_tekiyo.Items.Add("")


        Dim kazu As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dsrow As DataRow In ds.Tables(0).Rows

                TekiyoList.Add(BlankCheckValue(dsrow("tekiyo_cd"), TypeS.Str).ToString)
                cbo_tekiyo.Items.Add(BlankCheckValue(dsrow("tekiyo_name"), TypeS.Str))


            Next
            ' The blank first entry is selected only when rows came back.
            cbo_tekiyo.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Works like GetTekiyo, but for slip types: only rows with hyoji_flg and denflg set to '1',
    ''' ordered by sort_no. DentypeList and cbo_dentype are filled in step.
    ''' </summary>
    Private Sub GetDentype()

        Dim ds As New DataSet
        Dim sql As String

        cbo_dentype.Items.Clear()

        '伝票種別ファイルから取得
        sql = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        sql = sql & "( company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"



        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        DentypeList.Add("")
        cbo_dentype.Items.Add("")


        Dim kazu As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dsrow As DataRow In ds.Tables(0).Rows

                DentypeList.Add(BlankCheckValue(dsrow("dentype"), TypeS.Str).ToString)
                cbo_dentype.Items.Add(BlankCheckValue(dsrow("denname"), TypeS.Str))


            Next
            cbo_dentype.SelectedIndex = 0
        End If


    End Sub



#End Region


End Class
