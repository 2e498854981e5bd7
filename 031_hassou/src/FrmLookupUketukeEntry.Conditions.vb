' Drives a searchable order-slip list. Radio buttons pick a customer kind and a search condition,
' and ChangeCondition with ChangeVisible shows the matching input. InitialSetup fills default
' periods, the lookup combo boxes and the grid layout from the database and an INI file. Grid
' buttons open frm_uketuke modally, either for one slip or, in consecutive mode, for the slips
' gathered in CheckSortList. After each dialog closes, ue_query runs again. The fields il_no,
' idt_dt, il_sort, is_custkbn and is_conkbn carry the chosen slip and conditions between these
' handlers.
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class FrmLookupUketukeEntry
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Reads the slip keys from hidden columns 17 (number), 16 (registration date) and 18 (sort).
    ''' It opens frm_uketuke in query mode for column 0 or copy mode for column 1. After ue_query it
    ''' puts the same slip back under the cursor.
    ''' </summary>
    Private Sub ue_select(row As Integer, col As Integer)
        il_no = Convert.ToInt64(fps_list.Cells(row, 17).Value)
        idt_dt = Convert.ToDateTime(fps_list.Cells(row, 16).Value)

        ' If column 18 holds a value that cannot be converted to Int64, the sort key falls back to
        ' 0 instead of aborting the selection.
        Try
            il_sort = Convert.ToInt64(fps_list.Cells(row, 18).Value)
        Catch ex As Exception
            il_sort = 0
        End Try

        ib_rt = True


        ' fp_list_ButtonClicked only passes column 0 or 1, so one of the two branches below always
        ' prepares the form.
        Dim form As New frm_uketuke(ClsGloval)

        If col = 0 Then
            form.ue_query(il_no, idt_dt, ClsGloval.gs_company, il_sort)
        ElseIf col = 1 Then
            form.ue_copy(il_no, idt_dt, ClsGloval.gs_company)
        End If

        ' ShowDialog blocks until the entry form closes. A form shown modally is not disposed on
        ' close, hence the explicit Dispose.
        form.ShowDialog()
        form.Dispose()

        ue_query()


        ' Finds the first row whose three keys all match the saved ones, then makes it active and
        ' scrolls it to the top. If no row matches, the active row is left as ue_query set it.
        For ii As Long = 0 To fps_list.RowCount - 1
            If fps_list.Cells(ii, 17).Value = il_no And idt_dt = fps_list.Cells(ii, 16).Value And il_sort = fps_list.Cells(ii, 18).Value Then
                fps_list.ActiveRowIndex = ii
                fp_list.SetViewportTopRow(0, ii)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Opens the first checked slip and hands the whole CheckSortList to the entry form with the
    ''' consecutive flag set and its counter at 0. The sort key is always 0 here.
    ''' </summary>
    Private Sub ue_selectrenzoku()
        If CheckSortList.Count > 0 Then
            Dim form As New frm_uketuke(ClsGloval)
            il_no = CheckSortList(0).Denno
            il_sort = 0
            idt_dt = CheckSortList(0).den_toroku_dt

            form.ue_query(il_no, idt_dt, ClsGloval.gs_company, il_sort)
            form.checksortlist = CheckSortList
            form.il_renzokuflg = True
            form.il_renzokucounter = 0

            form.ShowDialog()
            form.Dispose()
            ue_query()
        Else
            ' Reached when no slip has been checked in consecutive mode; no form is opened.
            MessageBox.Show("修正する注文書が一件も選択されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Year/month mode: enables the year and month boxes and disables the date pickers. rb_dt2 does
    ''' the reverse. Neither handler looks at the Checked state.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True

        dtp_s.Enabled = False
        dtp_e.Enabled = False
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False

        dtp_s.Enabled = True
        dtp_e.Enabled = True
    End Sub


    ''' <summary>
    ''' Customer kind "1" needs no condition, so the condition panel is hidden.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            is_custkbn = "1"
            pnl_joken.Visible = False
        End If
    End Sub

    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            is_custkbn = "2"

            pnl_joken.Visible = True
            ' Flags map index i to rb(i+1): kind "2" shows rb1, rb2, rb5, rb6 and rb8.
            Dim bvis() As Boolean = {True, True, False, False, True, True, False, True, False}
            RbVisible(bvis)
        End If
    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            is_custkbn = "3"

            pnl_joken.Visible = True


            ' Kind "3" shows every condition button except rb8. rb9 still depends on
            ' ClsUnit.Keikaku in RbVisible.
            Dim bvis() As Boolean = {True, True, True, True, True, True, True, False, True}
            RbVisible(bvis)
        End If
    End Sub

    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_seikyu.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            is_custkbn = "4"

            pnl_joken.Visible = True

            ' Kind "4" shows only rb1, rb2, rb5 and rb6.
            Dim bvis() As Boolean = {True, True, False, False, True, True, False, False, False}
            RbVisible(bvis)
        End If
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    ''' <summary>
    ''' Applies the nine visibility flags, then repairs the checked condition. If the checked button
    ''' is now hidden, the INI default is chosen. If it is visible, its condition inputs are shown
    ''' again. rb9 stays hidden whenever ClsUnit.Keikaku is False, whatever its flag says.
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

        If ClsGloval.ClsUnit.Keikaku = True Then
            rb9.Visible = vis(8)
        Else
            rb9.Visible = False
        End If

        Dim rb() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9}

        ' Inside this loop rb2 names the loop variable, not the rb2 field, so rb2.Checked below
        ' unchecks the button being examined.
        For Each rb2 As RadioButton In rb
            With rb2
                If .Visible = False And .Checked = True Then
                    Dim searchflg As String = "0"
                    ' Same INI mapping as in InitialSetup: "1" selects rb5, "2" rb1, "3" rb6. Any
                    ' other value unchecks the hidden button and hides every condition input.
                    GetIniFile("TYUMONSYO", "searchflg", searchflg)


                    If searchflg = "1" Then
                        rb5.Checked = True
                    ElseIf searchflg = "2" Then
                        rb1.Checked = True
                    ElseIf searchflg = "3" Then
                        rb6.Checked = True
                    Else
                        rb2.Checked = False
                        ChangeCondition("")
                    End If



                ElseIf .Visible = True And .Checked = True Then
                    Dim searchflg As String = rb2.Name
                    ' The condition code is the name from its third character on, e.g. "rb6" gives
                    ' "6".
                    is_conkbn = Mid(searchflg, 3)
                    ChangeCondition(is_conkbn)

                End If
            End With
        Next


    End Sub

    ''' <summary>
    ''' Derives the condition code from the button name, e.g. "rb7" gives "7", which ChangeCondition
    ''' maps to the date range.
    ''' </summary>
    Private Sub RbCheckedChange(sender As Object, e As EventArgs)
        Dim rb As String = CType(sender, RadioButton).Name
        is_conkbn = Mid(rb, 3)

        ChangeCondition(is_conkbn)

    End Sub

    ''' <summary>
    ''' Maps a condition code to its inputs. "1", "2", "5", "6" and "8" use the text box. "7" and
    ''' "9" use the date range. "3" uses the slip type list and "4" the remark list. Any other
    ''' code, including "", hides every input.
    ''' </summary>
    Private Sub ChangeCondition(kbn As String)
        Select Case kbn
            Case "1", "2", "5", "6", "8"
                Dim bvis() As Boolean = {True, False, False, False, False}
                ChangeVisible(bvis)

                ' The text box is emptied on each switch so a value typed for one condition is not
                ' searched under another.
                txt_sitei.Text = ""

                ' The IME follows the kind of text expected: off for "6", half-width katakana for
                ' "5", hiragana otherwise.
                Select Case kbn
                    Case "6"        '品名
                        txt_sitei.ImeMode = ImeMode.Disable
                    Case "5"        '得意先名
                        txt_sitei.ImeMode = ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = ImeMode.Hiragana
                End Select
                txt_sitei.Focus()


            Case "7", "9"

                ' Shows both date pickers, the range label and both calendar buttons; "7" and "9"
                ' differ only in the code kept in is_conkbn.
                Dim bvis() As Boolean = {False, True, True, False, False}
                ChangeVisible(bvis)

                dtp_hidukes.Focus()

            Case "3"
                Dim bvis() As Boolean = {False, False, False, True, False}
                ChangeVisible(bvis)

                cbo_dentype.Focus()

            Case "4"
                Dim bvis() As Boolean = {False, False, False, False, True}
                ChangeVisible(bvis)

                cbo_tekiyo.Focus()

            Case Else
                Dim bvis() As Boolean = {False, False, False, False, False}
                ChangeVisible(bvis)

        End Select
    End Sub

    ''' <summary>
    ''' Flag 0 is the text box. Flag 1 is the start date and its calendar button. Flag 2 is the end
    ''' date, the range label and its calendar button. Flags 3 and 4 are the slip type and remark
    ''' lists.
    ''' </summary>
    Private Sub ChangeVisible(visi() As Boolean)
        txt_sitei.Visible = visi(0)
        dtp_hidukes.Visible = visi(1)
        dtp_hidukee.Visible = visi(2)
        lbl_kara.Visible = visi(2)
        cbo_dentype.Visible = visi(3)
        cbo_tekiyo.Visible = visi(4)

        cb_calendar2_s.Visible = visi(1)
        cb_calendar2_e.Visible = visi(2)
    End Sub

    ''' <summary>
    ''' Column 0 opens the slip in normal mode. In consecutive mode (renzokuflg) it instead toggles
    ''' the row's slip in CheckSortList. Column 1 always opens the slip for copying.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                If renzokuflg = False Then
                    ue_select(e.Row, e.Column)
                Else
                    ' A checkbox cell with no value is ignored.
                    If fps_list.Cells(e.Row, 0).Value Is Nothing Then
                    Else
                        Dim strb As cls.str_buy = New cls.str_buy
                        strb.Denno = fps_list.Cells(e.Row, 17).Value.ToString
                        strb.den_toroku_dt = fps_list.Cells(e.Row, 16).Value.ToString
                        strb.company_cd = ClsGloval.gs_company

                        ' Any existing entry with the same registration date and number is removed
                        ' first. The slip is added again only if its box is now checked. This
                        ' keeps each slip in the list at most once, in the order it was last
                        ' checked. Exit For right after RemoveAt stops the enumeration before the
                        ' list is read again.
                        Dim ind = 0
                        For Each Chk As cls.str_buy In CheckSortList
                            If Chk.den_toroku_dt = strb.den_toroku_dt And Chk.Denno = strb.Denno Then
                                CheckSortList.RemoveAt(ind)
                                Exit For
                            End If
                            ind = ind + 1
                        Next

                        If fps_list.Cells(e.Row, 0).Value = True Then
                            CheckSortList.Add(strb)
                        End If

                    End If


                End If

            Case 1
                ue_select(e.Row, e.Column)
        End Select

    End Sub


    ''' <summary>
    ''' Row header clicks are ignored. Shift plus right click on the header of column 0 opens
    ''' cms_ikatu. Ctrl plus right click on any column header opens cms_header, but only once tags
    ''' is set. A click in the body makes that row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then
            Exit Sub
        End If


        If e.ColumnHeader = True Then
            If e.Column = 0 Then
                If My.Computer.Keyboard.ShiftKeyDown = True Then
                    If e.Button = MouseButtons.Right Then
                        Dim rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, e.Column)
                        cms_ikatu.Show(sender, New Point(e.X, e.Y))
                    End If
                End If
            End If
            If tags Is Nothing Then
            Else
                If My.Computer.Keyboard.CtrlKeyDown = True Then
                    If e.Button = MouseButtons.Right Then
                        cms_header.Show(fp_list, New Point(e.X, e.Y))

                    End If
                End If
            End If

        End If

        If e.RowHeader = False And e.ColumnHeader = False Then
            fps_list.ActiveRowIndex = e.Row
        End If


    End Sub

    ''' <summary>
    ''' A gdt_season of MinValue means no season is set. In that case year and month come from
    ''' today, with the same start and end month, and the date range runs from the 1st of this month to today.
    ''' Otherwise the period runs from the season start to today.
    ''' </summary>
    Private Sub InitialSetup()
        If ClsGloval.gdt_season = DateTime.MinValue Then
            mtb_y.Text = DateTime.Today.Year.ToString
            mtb_ms.Text = DateTime.Today.Month.ToString("00")
            mtb_me.Text = mtb_ms.Text
            dtp_s.Text = DateTime.Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")
        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = DateTime.Today.Month.ToString("00")


            dtp_s.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            dtp_e.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")
        End If

        ' Comparing a DateTime with Nothing tests for its default value, MinValue, so this follows
        ' the same season test as above.
        dtp_hidukes.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")


        ' Each loader below puts a blank entry at index 0 of both its list and its combo box, so a
        ' combo index i maps to code list entry i.
        GetTekiyo()

        GetDentype()

        GetSyohin()
        GetSyohin_bun()

        ' Hides all condition inputs before the INI default below selects a condition button.
        ' Values other than "1" to "3" leave none selected.
        ChangeCondition("")

        Dim searchflg As String = "0"
        GetIniFile("TYUMONSYO", "searchflg", searchflg)

        If searchflg = "1" Then
            rb5.Checked = True
        ElseIf searchflg = "2" Then
            rb1.Checked = True
        ElseIf searchflg = "3" Then
            rb6.Checked = True
        End If

        ' Columns 2 to 15 are read-only. Columns 0 and 1 carry the buttons handled in
        ' fp_list_ButtonClicked.
        For i = 2 To 15
            fps_list.Columns(i).Locked = True
        Next

        ' Columns 16 to 18 hold the registration date, slip number and sort key that ue_select and
        ' the consecutive list read back.
        fps_list.Columns(16).Visible = False
        fps_list.Columns(17).Visible = False
        fps_list.Columns(18).Visible = False


        ' Column 9 is shown only when ClsUnit.Hassou is True.
        If ClsGloval.ClsUnit.Hassou = False Then
            fps_list.Columns(9).Visible = False
        Else
            fps_list.Columns(9).Visible = True
        End If


        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' The grid starts empty until the first search.
        fps_list.RowCount = 0

    End Sub

    ''' <summary>
    ''' Loads the remarks with use_flg '1' for the current company, ordered by code. Codes go to
    ''' TekiyoList and names to cbo_tekiyo at matching indexes. Single quotes in the company code
    ''' are doubled for the SQL literal. If the query fails, the method exits with the combo box
    ''' already cleared.
    ''' </summary>
    Private Sub GetTekiyo()
        Dim myDs As New DataSet
        Dim strSql As String

        cbo_tekiyo.Items.Clear()

        strSql = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf
        strSql = strSql & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ORDER BY tekiyo_cd"

        '-- 実行
        If Not MySqlSelect(strSql, myDs, True) Then Exit Sub


        TekiyoList.Add("")
        cbo_tekiyo.Items.Add("")


        '-- 取得レコード数セット
        Dim maxrow As Integer = 0
        '-- 取得データをタグへ設定
        If myDs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In myDs.Tables(0).Rows
                ' BlankCheckValue with TypeS.Str is applied to each column before it is stored,
                ' for both the code and the name.
                TekiyoList.Add(BlankCheckValue(dr("tekiyo_cd"), cmn.cmnModule.TypeS.Str).ToString)
                cbo_tekiyo.Items.Add(BlankCheckValue(dr("tekiyo_name"), cmn.cmnModule.TypeS.Str))
            Next
            '表示 初期設定    
            cbo_tekiyo.SelectedIndex = 0

        End If


    End Sub


    ''' <summary>
    ''' Loads the slip types for the current company with hyoji_flg '1' and denflg '1', ordered by
    ''' sort_no. DentypeList and cbo_dentype are filled in parallel after a blank first entry.
    ''' </summary>
    Private Sub GetDentype()
        Dim myDs As New DataSet
        Dim strSql As String

        cbo_dentype.Items.Clear()

        strSql = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        strSql = strSql & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"

        '-- 実行
        If Not MySqlSelect(strSql, myDs, True) Then Exit Sub

        DentypeList.Add("")
        cbo_dentype.Items.Add("")

        '-- 取得レコード数セット
        Dim maxrow As Integer = 0
        '-- 取得データをタグへ設定
        If myDs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In myDs.Tables(0).Rows
                DentypeList.Add(BlankCheckValue(dr("dentype"), cmn.cmnModule.TypeS.Str).ToString)
                cbo_dentype.Items.Add(BlankCheckValue(dr("denname"), cmn.cmnModule.TypeS.Str))
            Next
            '表示 初期設定    
            cbo_dentype.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Loads every product of the current company, ordered by search code and then product code.
    ''' SyohinList holds the codes. Each combo item is the search code padded to five characters, a
    ''' colon and the name, e.g. search code "AB" and name "Pen" give "AB   :Pen".
    ''' </summary>
    Private Sub GetSyohin()
        Dim myDs As New DataSet
        Dim strSql As String

        cmb_syohin.Items.Clear()

        strSql = " SELECT m_syohin.syohin_cd,  m_syohin.syohin_name,  m_syohin.serchcd  "
        strSql = strSql & " FROM m_syohin WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        strSql = strSql & " ORDER BY serchcd , syohin_cd"

        '-- 実行
        If Not MySqlSelect(strSql, myDs, True) Then Exit Sub


        SyohinList.Add("")

        cmb_syohin.Items.Add("")


        '-- 取得レコード数セット
        Dim maxrow As Integer = 0
        '-- 取得データをタグへ設定
        If myDs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In myDs.Tables(0).Rows
                SyohinList.Add(BlankCheckValue(dr("syohin_cd"), cmn.cmnModule.TypeS.Str).ToString)
                cmb_syohin.Items.Add(BlankCheckValue(dr("serchcd"), cmn.cmnModule.TypeS.Str).ToString.PadRight(5) & ":" & BlankCheckValue(dr("syohin_name"), cmn.cmnModule.TypeS.Str).ToString)
            Next
            '表示 初期設定    
            cmb_syohin.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Loads the product categories for the current company in code order. SyobunList holds the
    ''' codes parallel to cmb_syobun after a blank first entry, and nothing is preselected.
    ''' </summary>
    Private Sub GetSyohin_bun()
        Dim myDs As New DataSet
        Dim strSql As String

        cmb_syobun.Items.Clear()

        strSql = " SELECT m_hinsyu.hinsyu_cd,  m_hinsyu.hinsyu_name  "
        strSql = strSql & " FROM m_hinsyu  WHERE m_hinsyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'   "
        strSql = strSql & "ORDER BY m_hinsyu.hinsyu_cd ASC"
        '-- 実行
        If Not MySqlSelect(strSql, myDs, True) Then Exit Sub


        SyobunList.Add("")
        cmb_syobun.Items.Add("")


        '-- 取得レコード数セット
        Dim maxrow As Integer = 0
        '-- 取得データをタグへ設定
        If myDs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In myDs.Tables(0).Rows
                SyobunList.Add(BlankCheckValue(dr("hinsyu_cd"), cmn.cmnModule.TypeS.Str).ToString)
                cmb_syobun.Items.Add(BlankCheckValue(dr("hinsyu_name"), cmn.cmnModule.TypeS.Str))
            Next
            '表示 初期設定    
            cmb_syobun.SelectedIndex = -1
        End If
    End Sub


End Class
