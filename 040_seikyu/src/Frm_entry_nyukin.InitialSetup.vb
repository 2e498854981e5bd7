' Runs the payment-entry form. It offers customer search options, period selection and print
' options, and Enter-key navigation between fields. It also drives two grids: fps_list, where each
' row carries a check box, a payment-destination combo, a payment date and an amount, and
' fps_list2, where Enter on a filled last row saves it and appends a new row. InitialSetup must
' run first, because its call to GetNyukin builds the parallel lists ListNyukinCd and
' ListNyukinName, and the combo handler and cb_on use those lists to turn a code into a name. The
' handlers share the form state SearchKbn, PrintKbn, mod_flg and gs_nyukin.
Imports System.Data.OleDb
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cls.ClsComFunc
Imports Mod_variable.ClsGloval
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Imports System.Math

Partial Public Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '検索区分
    'プリント区分
    '変更フラグ

    '一覧の並び替え
    Private Sub fp_list_AutoSortingColumn(ByVal sender As Object, ByVal e As AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn

        ' Cancelling the grid's built-in sort lets this handler set the arrows and do the sort
        ' itself.
        e.Cancel = True

        ' The clicked column's indicator is read before the loop clears every indicator; read
        ' afterwards, it would always be None.
        Dim indicator As SortIndicator = fps_list.Columns(e.Column).SortIndicator
        Dim sortList() As SortInfo

        For i As Integer = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(i).SortIndicator = SortIndicator.None
        Next

        ' A single SortInfo, so the list is sorted by the clicked column only.
        ReDim sortList(0)

        ' Toggles the direction: None or Descending becomes Ascending, and Ascending becomes
        ' Descending, so repeated clicks alternate.
        If indicator = SortIndicator.None Or indicator = SortIndicator.Descending Then
            fps_list.Columns(e.Column).SortIndicator = SortIndicator.Ascending
            sortList(0) = New SortInfo(e.Column, True)
        Else
            fps_list.Columns(e.Column).SortIndicator = SortIndicator.Descending
            sortList(0) = New SortInfo(e.Column, False)
        End If

        ' The row count passed is RowCount - 1, so the last row stays in place. With 10 rows, rows
        ' 0 to 8 are sorted and row 9 is not moved.
        fps_list.SortRange(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount, True, sortList)
        fps_list.Models.ResetViewRowIndexes()
        fps_list.Models.ResetViewColumnIndexes()

    End Sub

    '入金代理店の選択
    Private Sub fp_list_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles fp_list.ComboCloseUp

        Dim col As Integer = e.Column

        ' Only column 6, the payment-destination combo, is handled; column 17 receives the
        ' matching name.
        If col <> 6 Then Return

        Try
            ' Column 6 holds a code. Its position in ListNyukinCd indexes the same entry in
            ' ListNyukinName because GetNyukin fills both lists in step. If the code is not in the
            ' list, IndexOf gives -1, the Item access throws, the empty Catch swallows it and
            ' column 17 keeps its old text.
            Dim index As Integer = ListNyukinCd.IndexOf(CStr(fps_list.Cells(e.Row, 6).Value))
            fps_list.Cells(e.Row, 17).Value = ListNyukinName(index)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter on any of the three search-type buttons goes to the condition box; from there Enter
    ''' goes to txt_no and then to cb_search.
    ''' </summary>
    Private Sub rb_kana_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rb_kana.KeyDown
        If e.KeyCode = Keys.Return Then txt_con.Select()
    End Sub

    Private Sub rb_name_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rb_name.KeyDown
        If e.KeyCode = Keys.Return Then txt_con.Select()
    End Sub

    Private Sub rb_tel_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rb_tel.KeyDown
        If e.KeyCode = Keys.Return Then txt_con.Select()
    End Sub

    Private Sub txt_con_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Return Then txt_no.Select()
    End Sub

    Private Sub txt_no_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_no.KeyDown
        If e.KeyCode = Keys.Return Then cb_search.Focus()
    End Sub

    Private Sub rb_dt1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_dt1.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as the one being set, so
        ' acting only when Checked is True runs the switch once per change.
        If CType(sender, RadioButton).Checked Then
            RbDtChanged()
        End If
    End Sub

    Private Sub rb_dt2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_dt2.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            RbDtChanged()
        End If
    End Sub

    '日付指定の切替
    Private Sub RbDtChanged()

        ' The year and month-range boxes and the from/to date boxes are enabled in opposite
        ' states, so only one way of giving the period can be edited at a time.
        If rb_dt1.Checked Then
            mtb_y.Enabled = True
            mtb_ms.Enabled = True
            mtb_me.Enabled = True
            txt_dts.Enabled = False
            txt_dte.Enabled = False
        Else
            mtb_y.Enabled = False
            mtb_ms.Enabled = False
            mtb_me.Enabled = False
            txt_dts.Enabled = True
            txt_dte.Enabled = True
        End If

    End Sub

    Private Sub rb_kana_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ' SearchKbn is set before RbCheckedChanged because that method selects its case from
            ' it.
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_tel.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Tel
            RbCheckedChanged()
        End If
    End Sub

    '検索区分の切替
    Private Sub RbCheckedChanged()

        ' The condition text is cleared on every switch, so a value typed for one search type is
        ' not carried into another.
        txt_con.Text = ""

        ' The IME mode suits the input: half-width katakana for kana, hiragana for names, and IME
        ' off for phone numbers. An unmatched SearchKbn leaves the box as it is.
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.Disable
                txt_con.Select()
        End Select

    End Sub

    Private Sub rb_print_all_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_print_all.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ' PrintKbn records which of the four print options is checked; only the newly checked
            ' button writes it.
            PrintKbn = EnumPrintKbn.All
        End If
    End Sub

    Private Sub rb_print_tyumon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_print_tyumon.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.TyumonUketuke
        End If
    End Sub

    Private Sub rb_print_seikyu_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_print_seikyu.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.Seikyusyo
        End If
    End Sub

    Private Sub rb_print_sonota_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb_print_sonota.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            PrintKbn = EnumPrintKbn.Sonota
        End If
    End Sub

    'Enterキーで次のコントロールへ移動
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' ChrW(13) is Enter. SelectNextControl moves forward through tab stops, including nested
        ' controls, and wraps at the end.
        If e.KeyChar = ChrW(13) Then
            Dim moved As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim typeName As String = Me.ActiveControl.GetType().Name
            ' Matching is on the exact type name, so only ExTextBox and MaskedTextBox have their
            ' text selected for overwriting. ExTextBox is cast to TextBox, so it must derive from
            ' it.
            Select Case typeName
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If

    End Sub

    ' ********************************************************************************
    '   機能      : ロード処理
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '   作成      :2013.11.16
    '   変更      :
    ' ********************************************************************************
    Private Sub InitialSetup()

        ' Button1 is shown only when a particular DLL is present in the application folder.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\Cyraria.dll") Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If

        Dim ctl As Object
        ' conKeyPress is attached by type name to the direct children of each container. Controls
        ' nested deeper are not visited, and only gb_hiduke also wires its text and masked boxes.
        For Each ctl In Panel5.Controls

            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next

        For Each ctl In gb_hiduke.Controls

            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(ctl, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next

        For Each ctl In gb_seikyu.Controls

            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next

        For Each ctl In gb_nyukin.Controls

            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next

        ' When gdt_season equals Nothing, its default value, the period starts at a fixed year and
        ' April. Otherwise it starts at the season's year and month. The end month is always the
        ' current month, so a season month of 4 and a current month of 11 give "04" and "11".
        If gdt_season = Nothing Then
            mtb_y.Text = "2005"
            mtb_ms.Text = "04"
            mtb_me.Text = Date.Today.Month.ToString("00")
            txt_dts.Text = "2005/04/01"
        Else
            mtb_y.Text = gdt_season.Year.ToString
            mtb_ms.Text = gdt_season.Month.ToString("00")
            mtb_me.Text = Date.Today.Month.ToString("00")
            txt_dts.Text = gdt_season.ToString("yyyy/MM/dd")
        End If

        txt_dte.Text = Date.Today.ToString("yyyy/MM/dd")

        Dim ls_flg As String = ""
        '最後に検索した条件
        Call GetIniFile("TYUMONSYO", "searchflg", ls_flg)
        ' Any value other than "1", "2" or "3", including an empty one, falls through to kana
        ' search.
        If ls_flg = "" Or ls_flg = Nothing Then
            ls_flg = "0"
        End If
        Select Case ls_flg
            Case "1"
                SearchKbn = EnumCustSearch.Kana
                ' If the button was not already checked, setting Checked raises its CheckedChanged
                ' handler, which sets SearchKbn again and runs RbCheckedChanged for the IME mode
                ' and focus.
                rb_kana.Checked = True

            Case "2"
                SearchKbn = EnumCustSearch.Name
                rb_name.Checked = True

            Case "3"
                SearchKbn = EnumCustSearch.Tel
                rb_tel.Checked = True

            Case Else
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True

        End Select

        '受注日なら「荷物到着日」
        If gs_seidt_kbn = "1" Then
            rb_ukedt.Checked = True
            '成約日なら「出荷完了日」
        Else
            rb_seikyudt.Checked = True
        End If

        '入金先の取得
        Call GetNyukin()

        '入金日
        dtp_nyukin.Text = System.DateTime.Today.ToString("yyyy/MM/dd")

        '選択行色
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' The colors from GetSelectionColor apply only because SelectionStyle is set to
        ' SelectionColors.
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()
        EnterKeyOff2()

        ' Columns 1 to 4 are locked, then column 2 is unlocked again, so the locked columns end up
        ' as 1, 3, 4, 11, 12 and 13. Moving the unlock before the loop would leave column 2
        ' locked.
        For i As Integer = 1 To 4
            fps_list.Columns(i).Locked = True
        Next

        fps_list.Columns(11).Locked = True
        fps_list.Columns(12).Locked = True
        fps_list.Columns(13).Locked = True

        fps_list.Columns(2).Locked = False

        ' These columns stay hidden but are still read and written: cb_on and cb_off branch on
        ' column 20 and set the update flag in column 16.
        fps_list.Columns(14).Visible = False
        fps_list.Columns(15).Visible = False
        fps_list.Columns(16).Visible = False
        fps_list.Columns(19).Visible = False
        fps_list.Columns(20).Visible = False

    End Sub

    '入金先をセット
    Private Sub GetNyukin()

        Dim SQLcmd As String
        Dim dt_nyukin As New DataSet

        SQLcmd = "Select nyukin_cd, nyukin_name From Nyukin " & vbCrLf
        ' Single quotes in the company code are doubled so the value stays inside the SQL string
        ' literal.
        SQLcmd = SQLcmd & "Where company_cd = '" & Replace(gs_company, "'", "''") & "' Order By nyukin_cd"

        ' If the query fails, the lists, the combos and the grid's column 6 are left untouched.
        If Not (MySqlSelect(SQLcmd, dt_nyukin, True)) = True Then
            Exit Sub
        End If

        ' ListNyukinCd2 and cbo_nyukin carry no leading blank, so a code at index n in
        ' ListNyukinCd sits at n - 1 in those two. The first result row is index 1 here and index
        ' 0 there.
        ListNyukinCd.Clear()
        ListNyukinName.Clear()


        'コンボに空行を追加
        ListNyukinCd.Add("")
        ' The blank entry at index 0 of both lists lets a grid cell show no destination; cb_off
        ' writes "" to match it.
        ListNyukinName.Add("")

        '区分選択コンボの設定
        Dim i As Integer = 0

        If dt_nyukin.Tables(0).Rows.Count > 0 Then

            For Each col As DataRow In dt_nyukin.Tables(0).Rows
                ListNyukinCd.Add(BlankCheckValue(col("nyukin_cd"), TypeS.Str))
                ListNyukinName.Add(BlankCheckValue(col("nyukin_name"), TypeS.Str))
                ListNyukinCd2.Add(BlankCheckValue(col("nyukin_cd"), TypeS.Str))
                cbo_nyukin.Items.Add(BlankCheckValue(col("nyukin_name"), TypeS.Str))
            Next
        End If


        Dim combo As New ComboBoxCellType
        ' With EditorValue.ItemData, the cell stores the code from ItemData while the list shows
        ' the names from Items. That is why ComboCloseUp looks the name up by code.
        combo.EditorValue = EditorValue.ItemData
        combo.ItemData = ListNyukinCd.ToArray()
        combo.Items = ListNyukinName.ToArray()
        combo.ListWidth = 250
        fps_list.Columns(6).CellType = combo


        ' If gs_nyukin is unknown, the first entry is chosen when there is one; otherwise its
        ' ListNyukinCd2 index is used directly, since that list lines up with cbo_nyukin.Items.
        If ListNyukinCd2.IndexOf(gs_nyukin) < 0 Then
            If cbo_nyukin.Items.Count > 0 Then cbo_nyukin.SelectedIndex = 0
        Else
            cbo_nyukin.SelectedIndex = ListNyukinCd2.IndexOf(gs_nyukin)
        End If


    End Sub

    ' ********************************************************************************
    '   機能      : 全を選択
    '   返り値    :
    '   機能説明  : 一覧の全てのチェックボックスをチェックにする
    '   備考      :
    '   作成      :2013.4.22
    '   変更      :
    ' ********************************************************************************
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click

        ' Layout is suspended so the per-row writes below do not each relayout the grid;
        ' ResumeLayout(True) restores it.
        fp_list.SuspendLayout()

        Dim fpmodel As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
        Dim i As Integer

        ' The loop stops at RowCount - 2, so it skips the last row, matching the row left out of
        ' sorting; with 5 rows it covers rows 0 to 3.
        For i = 0 To fps_list.RowCount - 2
            'チェックは全てON
            fpmodel.SetValue(i, 5, True)
            '請求済み以外は入金代理店を設定する
            If fps_list.Cells(i, 20).Value = 0 Then
                '入金代理店(コード、名称)を設定
                If gs_nyukin <> Nothing Then
                    ' The code goes to column 6, and its name, found through the parallel lists,
                    ' goes to column 17. If the code is not listed, the exception is swallowed and
                    ' column 17 keeps its previous text.
                    fpmodel.SetValue(i, 6, gs_nyukin)
                    Try
                        fpmodel.SetValue(i, 17, ListNyukinName.Item(ListNyukinCd.IndexOf(gs_nyukin)))
                    Catch ex As Exception

                    End Try
                End If
                '入金日に請求入金設定ダイアログの入金日設定値をセット
                fpmodel.SetValue(i, 7, idt_date)
                '入金額には請求金額のうち売上行の金額（請求高-付帯高）をセット
                fpmodel.SetValue(i, 9, fps_list.Cells(i, 4).Value)
                '入金額に値が入った場合は、請求金額のアイコンを削除
                Dim cell10 As New GeneralCellType
                ' After column 9 takes column 4's amount, column 10 is replaced with a plain
                ' locked cell. cb_off does not restore that cell type.
                fps_list.Cells(i, 10).CellType = cell10
                fps_list.Cells(i, 10).Locked = True
            End If
            '更新フラグ
            fpmodel.SetValue(i, 16, 1)

        Next

        ' mod_flg marks the list as changed. Every row in the loop gets column 16 set to 1,
        ' whatever the value in column 20.
        mod_flg = True

        fp_list.ResumeLayout(True)

    End Sub

    ' ********************************************************************************
    '   機能      : 全てを解除
    '   返り値    :
    '   機能説明  : 一覧の全てのチェックをはずす
    '   備考      :
    '   作成      :2013.4.22
    '   変更      :
    ' ********************************************************************************
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click

        fp_list.SuspendLayout()

        Dim fpmodel As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
        Dim i As Integer

        ' This undoes cb_on for rows whose column 20 is 0: unchecked, no destination, no date and
        ' a zero amount. Rows with another value in column 20 are only unchecked.
        For i = 0 To fps_list.RowCount - 2
            'チェックは全てOFF
            fpmodel.SetValue(i, 5, False)
            '請求済み以外は入金代理店の内容をクリア
            If fps_list.Cells(i, 20).Value = 0 Then
                '入金代理店(コード、名称)を再度クリア
                fpmodel.SetValue(i, 6, "")
                ' Code and name are cleared together so columns 6 and 17 stay consistent.
                fpmodel.SetValue(i, 17, "")
                '入金日を空に
                fpmodel.SetValue(i, 7, Nothing)
                '入金額を0に
                fpmodel.SetValue(i, 9, 0)
            End If
            '更新フラグ
            fpmodel.SetValue(i, 16, 1)

        Next

        mod_flg = True
        fp_list.ResumeLayout(True)

    End Sub

    ' ********************************************************************************
    '   機能      : カレンダーボタン（開始）
    '   返り値    :
    '   機能説明  : カレンダーを開く（開始日）
    '   備考      :
    '   作成      :2013.12.03
    '   変更      :
    ' ********************************************************************************
    Private Sub cb_calendar_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_s.Click

        Dim f As New Frm_Calendar

        ' An empty box leaves the calendar on its own default date, and text that CDate cannot
        ' parse is ignored the same way.
        If txt_dts.Text = "" Then
        Else
            Try
                f.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try
        End If


        ' The calendar opens modeless, 20 pixels below the top-left corner of the start box.
        f.Location = txt_dts.PointToScreen(New Point(0, 20))

        ' Each click creates a new calendar form and handler; the chosen day comes back through
        ' Click_day as yyyy/MM/dd text.
        AddHandler f.Click_day, AddressOf setdate_s
        f.Show()

    End Sub

    '開始日をセット
    Private Sub setdate_s(ByVal dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    ' ********************************************************************************
    '   機能      : カレンダーボタン（終了）
    '   返り値    :
    '   機能説明  : カレンダーを開く（終了日）
    '   備考      :
    '   作成      :2013.12.03
    '   変更      :
    ' ********************************************************************************
    Private Sub cb_calendar_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_e.Click

        Dim f As New Frm_Calendar

        If txt_dte.Text = "" Then
        Else
            Try
                f.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If

        ' The same pattern as the start-date button, writing the chosen day to the end-date box
        ' instead.
        f.Location = txt_dte.PointToScreen(New Point(0, 20))

        AddHandler f.Click_day, AddressOf setdate_e
        f.Show()

    End Sub

    '終了日をセット
    Private Sub setdate_e(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' タブクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GcTabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GcTabControl1.SelectedIndexChanged
        ' On tab index 1, the update and print buttons are hidden and focus goes to the payment
        ' date; on any other tab they are shown again.
        If GcTabControl1.SelectedIndex = 1 Then
            cb_update.Visible = False
            cb_print.Visible = False
            cb_print_ryosyu.Visible = False
            dtp_nyukin.Select()
        Else
            cb_update.Visible = True
            cb_print.Visible = True
            cb_print_ryosyu.Visible = True
        End If

    End Sub

    Private Sub fp_list2_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list2.CellClick
        ' Header clicks are ignored; a cell click makes its row the active row.
        If e.RowHeader Then Return
        If e.ColumnHeader Then Return

        fps_list2.ActiveRowIndex = e.Row

    End Sub


    Private Sub EnterKeyOff2()
        Dim inputMap As New InputMap

        ' Enter is mapped to no action while a control inside fp_list2 has focus. That stops the
        ' grid's own Enter handling, so fp_list2_KeyDown alone decides the move.
        inputMap = fp_list2.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        inputMap.Put(New Keystroke(Keys.Return, Keys.None), SpreadActions.None)

    End Sub

    Private Sub fp_list2_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list2.KeyDown

        Dim key As Keys

        ' KeyData includes modifier keys, so only a plain Enter matches, not Shift+Enter.
        key = e.KeyData

        Select Case key
            Case Keys.Enter
                ' Leaving edit mode first puts the typed value into the cell before column 0 is
                ' checked below.
                fp_list2.EditMode = False

                Dim row As Integer
                Dim col As Integer

                row = fps_list2.ActiveRowIndex
                col = fps_list2.ActiveColumnIndex

                'キー入力
                If row = fps_list2.RowCount - 1 And col = 0 Then
                    ' AndAlso makes the Nothing test run first, so an empty cell is never compared
                    ' with "".
                    If fps_list2.Cells(row, 0).Value IsNot Nothing AndAlso _
                       fps_list2.Cells(row, 0).Value <> "" Then

                        Call ue_update_nyukin(row)
                        Call ue_detail_add()
                        row = row + 1
                        col = 0
                    Else
                        Return
                    End If

                ElseIf col = 0 Then
                    row = row + 1
                    col = 0
                Else
                    col = col + 1
                End If

                'アクティブセルの移動
                fps_list2.SetActiveCell(row, col)

                ' When the new cell is locked, the handler calls itself with the same Enter key
                ' and moves again from there, so locked cells are passed over until an unlocked
                ' one is reached.
                If fps_list2.Cells(row, col).Locked Then
                    fp_list2_KeyDown(sender, e)
                End If

        End Select

    End Sub

    Private Sub fp_list2_EditModeOff(sender As Object, e As EventArgs) Handles fp_list2.EditModeOff

        Dim nextControl As New KeyEventHandler(AddressOf fp_list2_KeyDown)
        ' A new delegate for the same method on the same form compares equal, so RemoveHandler
        ' detaches the one added in fp_list2_EditModeOn. Enter keys in the editor reach
        ' fp_list2_KeyDown only while editing.
        RemoveHandler Me.fp_list2.EditingControl.KeyDown, nextControl

    End Sub

    Private Sub fp_list2_EditModeOn(sender As Object, e As EventArgs) Handles fp_list2.EditModeOn

        Dim nextControl As New KeyEventHandler(AddressOf fp_list2_KeyDown)
        AddHandler Me.fp_list2.EditingControl.KeyDown, nextControl

        '-----データ種類によってimemodeを使い分ける場合
        With fp_list2.ActiveSheet()
            ' Column 0 is edited with the IME off; other columns keep the editor's default mode.
            Select Case .ActiveColumnIndex()
                '0--行種類
                Case 0
                    fp_list2.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
                Case Else
            End Select

        End With
    End Sub

    Private Sub ue_detail_add()
        Dim freeRow As Integer

        ' The new row goes at index RowCount, the end of the grid; with 4 rows it becomes row 4.
        freeRow = fps_list2.RowCount

        fps_list2.AddRows(freeRow, 1)

    End Sub

End Class
