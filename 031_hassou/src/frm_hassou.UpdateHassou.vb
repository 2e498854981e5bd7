' Drives the shipping form's search conditions and its two FarPoint Spread grids. The
' customer-kind radio handlers set is_custkbn and pass a visibility array to RbVisible. RbVisible
' then picks the active condition and calls ChangeCondition, which uses ChangeVisible to show the
' matching input controls. The search buttons set is_querykbn before calling ue_query. On
' fp_list2, Enter on the last row's first cell sends the inquiry number to ue_update_hassou, then
' appends a new row. On fp_list, button cells set dates, open the order form or start a product
' lookup, and Enter moves through the columns while skipping some and any locked cells.
Imports System.Runtime.InteropServices
Imports cls
Imports cmn
Imports cmn.cmnModule
Imports cmn.Frm_Calendar

Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    '変数

    '#################################################################################

    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        ' 対象日付・指定名
        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True

        ' Year/month mode: the date pickers and their calendar buttons are disabled, so only the
        ' month fields give the period. The handler does not read Checked, so it applies this
        ' layout on every state change of rb_dt1.
        dtp_s.Enabled = False
        dtp_e.Enabled = False
        cb_uke_calendars.Enabled = False
        cb_uke_calendare.Enabled = False
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        ' 対象日付・指定日付
        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False

        ' Date mode is the mirror of rb_dt1's layout: the month fields are disabled and the
        ' pickers and calendar buttons are enabled.
        dtp_s.Enabled = True
        dtp_e.Enabled = True
        cb_uke_calendars.Enabled = True
        cb_uke_calendare.Enabled = True

    End Sub


    ''' <summary>
    ''' Customer kind 1 is set, the condition panel is hidden and the query runs, but only when the
    ''' sender became checked. is_querykbn is reset to "1" on both the check and the uncheck event.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs)
        If (CType(sender, RadioButton)).Checked = True Then

            '顧客区分回転
            is_custkbn = "1"

            '検索パネル非表示
            pnl_joken.Visible = False

            'クエリー実行
            ue_query()

        End If

        '検索区分にalLをセット
        is_querykbn = "1"

    End Sub


    ''' <summary>
    ''' vis needs at least ten entries: index 0 drives rb1 and index 9 drives rb10. After setting
    ''' visibility, each button is examined for the checked one, so the chosen condition and the
    ''' shown inputs are rebuilt whenever the customer kind changes.
    ''' </summary>
    Sub RbVisible(ByVal vis() As Boolean)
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

        Dim RadioButtons() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}

        For Each rb In RadioButtons
            ' A checked button that has just been hidden falls back to the searchflg default from
            ' the TYUMONSYO section. searchflg starts as "0", so unless "1", "2" or "3" is
            ' obtained, Case Else unchecks the button and ChangeCondition("") hides every
            ' condition input.
            If rb.Visible = False And rb.Checked = True Then
                Dim searchflg As String = "0"
                GetIniFile("TYUMONSYO", "searchflg", searchflg)
                Select Case searchflg
                    Case "1"
                        rb5.Checked = True ' 氏名
                    Case "2"
                        rb1.Checked = True ' 依頼主名
                    Case "3"
                        rb6.Checked = True ' 送り状No
                    Case Else
                        rb.Checked = False  ' ＮＯチェックを外す
                        Call ChangeCondition("")
                End Select

            ElseIf rb.Visible = True And rb.Checked = True Then
                ' Mid from position 3 drops the two-character prefix of the control name, for
                ' example rb10 gives "10". That code is kept in is_conkbn and used by
                ' ChangeCondition to choose the inputs.
                Dim kbn As String = rb.Name
                is_conkbn = Mid(kbn, 3)
                Call ChangeCondition(is_conkbn)

            End If
        Next

        '検索区分にalLをセット
        is_querykbn = "1"
    End Sub


    ''' <summary>
    ''' Customer kind 2 shows the panel and leaves rb1, rb2, rb5, rb6, rb8 and rb9 visible. Unlike
    ''' rb_all, it does not query.
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs)
        If (CType(sender, RadioButton)).Checked = True Then

            '顧客区分回転
            is_custkbn = "2"

            ' 検索パネル表示
            pnl_joken.Visible = True
            ' ラジオボタン１～６表示  依頼主、発送日、コース
            Dim vis() As Boolean = {True, True, False, False, True, True, False, True, True, False}
            ' RbVisible also re-applies or resets the current condition, so a condition that is
            ' not offered for this kind is replaced.
            Call RbVisible(vis)

        End If
    End Sub


    ''' <summary>
    ''' Customer kind 3 keeps every condition button visible except rb8.
    ''' </summary>
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs)

        If (CType(sender, RadioButton)).Checked = True Then

            is_custkbn = "3"

            'タブページｈ倍
            pnl_joken.Visible = True
            ' ラジオボタン１～１０表示
            Dim vis() As Boolean = {True, True, True, True, True, True, True, False, True, True}
            Call RbVisible(vis)

        End If

    End Sub


    ''' <summary>
    ''' Customer kind 4 leaves rb1, rb2, rb5, rb6 and rb9 visible.
    ''' </summary>
    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs)

        If (CType(sender, RadioButton)).Checked = True Then
            '----->追加　ダイレクト発送される荷物 123456789A-----
            is_custkbn = "4"
            '<-----追加　ダイレクト発送される荷物 123456789A-----
            pnl_joken.Visible = True
            ' ラジオボタン１～８表示
            Dim vis() As Boolean = {True, True, False, False, True, True, False, False, True, False}
            Call RbVisible(vis)
        End If

    End Sub

    ''' <summary>
    ''' The value "1" set before ue_query is the only difference from cb_search_sumi_Click, which
    ''' sets "2".
    ''' </summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs)

        ' 検索区分
        is_querykbn = "1"

        'データを取得する
        ue_query()

    End Sub

    ''' <summary>
    ''' The same query call as the other search buttons, but with is_querykbn "2".
    ''' </summary>
    Private Sub cb_search_sumi_Click(sender As Object, e As EventArgs) Handles cb_search_sumi.Click
        ' 検索区分
        is_querykbn = "2"


        'データを取得する
        ue_query()
    End Sub

    ''' <summary>
    ''' Handles cb_search_mi despite its name, and behaves like cb_search_Click with is_querykbn
    ''' "1".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cb_search_mi.Click
        ' 検索区分
        is_querykbn = "1"

        'データを取得する
        ue_query()
    End Sub

    ''' <summary>
    ''' The condition code comes from the sender's name without checking Checked, so the last radio
    ''' button to raise the event decides is_conkbn. For example, rb7 gives "7".
    ''' </summary>
    Private Sub RbCheckedChange(sender As Object, e As EventArgs)
        Dim kbn As String = CType(sender, RadioButton).Name
        is_conkbn = Mid(kbn, 3)
        Call ChangeCondition(is_conkbn)
    End Sub

    ''' <summary>
    ''' kbn is the numeric suffix of a condition radio button. Each case sends a six-slot visibility
    ''' array to ChangeVisible and focuses the first input of that condition.
    ''' </summary>
    Private Sub ChangeCondition(ByVal kbn As String)
        Select Case kbn

            ' Free-text conditions share txt_sitei. It is cleared, and its IME mode is set per
            ' code: "6" disables IME for slip numbers, "5" uses half-width katakana, and all
            ' others use hiragana.
            Case "1", "2", "5", "6", "8" ' 指定
                Dim vis() As Boolean = {True, False, False, False, False, False}
                Call ChangeVisible(vis)
                txt_sitei.Text = ""
                Select Case kbn
                    Case "6" ' 送り状No
                        txt_sitei.ImeMode = ImeMode.Disable
                    Case "5" ' コース
                        txt_sitei.ImeMode = ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = ImeMode.Hiragana
                End Select
                txt_sitei.Focus()

            ' Codes "7" and "10" show the start and end pickers together with the range label.
            Case "7", "10" '日付

                Dim vis() As Boolean = {False, True, True, False, False, False}
                Call ChangeVisible(vis)
                dtp_hidukes.Focus()

            Case "3" '伝票種別

                Dim vis() As Boolean = {False, False, False, True, False, False}
                Call ChangeVisible(vis)
                cbo_dentype.Focus()

            Case "4" '適用

                Dim vis() As Boolean = {False, False, False, False, True, False}
                Call ChangeVisible(vis)
                cbo_tekiyo.Focus()

            ' Code "9" shows the pair of number boxes for a slip number range.
            Case "9" ' 送り状No 範囲

                Dim vis() As Boolean = {False, False, False, False, False, True}
                Call ChangeVisible(vis)
                txt_no1.Focus()

            ' An empty code, such as the one RbVisible sends when no default applies, or any
            ' unknown code hides every condition input.
            Case Else
                Dim vis() As Boolean = {False, False, False, False, False, False}
                Call ChangeVisible(vis)

        End Select
    End Sub

    ''' <summary>
    ''' Slot 0 is the text box, 1 the start date and its calendar button, 2 the end date and its
    ''' button, 3 the slip type combo, 4 the tekiyo combo, and 5 the two range boxes.
    ''' </summary>
    Private Sub ChangeVisible(ByVal visi() As Boolean)


        ' 指定
        txt_sitei.Visible = visi(0)

        '日付（開始）
        dtp_hidukes.Visible = visi(1)
        cb_manual_cals.Visible = visi(1)

        '日付（終了）
        dtp_hidukee.Visible = visi(2)
        cb_manual_clae.Visible = visi(2)

        '～
        lbl_kara.Visible = visi(2)

        '伝票種別
        cbo_dentype.Visible = visi(3)
        '適用
        cbo_tekiyo.Visible = visi(4)
        '送り状№　範囲
        txt_no1.Visible = visi(5)
        txt_no2.Visible = visi(5)

        ' The range label is set again from slots 2 and 5, so this decides its final state.
        ' {False,False,False,False,False,True} shows it for the number range even though slot 2
        ' hid it just above.
        If visi(2) Or visi(5) Then
            lbl_kara.Visible = True
        Else
            lbl_kara.Visible = False
        End If

    End Sub

    Private Sub txt_no1_Leave(sender As Object, e As EventArgs) Handles txt_no1.Leave
        ' The end number is copied from the start number on leaving the box, so one entered number
        ' becomes a one-item range unless the end box is edited afterwards.
        txt_no2.Text = txt_no1.Text
    End Sub


    '   構内明細------------------------------------------
    '****************************************************************************************************************
    '*  機能： 構内シートクリック　チェックボックスのみ
    '****************************************************************************************************************
    Private Sub fp_list2_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick

        ' Clicks on row or column headers do nothing. Only body clicks move the active row.
        If e.RowHeader Then
            Exit Sub
        End If

        If e.ColumnHeader Then
            Exit Sub
        End If

        '行選択
        fps_list2.ActiveRowIndex = e.Row

    End Sub


    ''' <summary>
    ''' Enter is mapped to no action while focus is inside fp_list2, so the grid's own Enter
    ''' movement does not run and fp_list2_KeyDown alone decides where the cursor goes.
    ''' </summary>
    Private Sub EnterKeyOff2()
        Dim cmap As New FarPoint.Win.Spread.InputMap
        cmap = fp_list2.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        cmap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    '****************************************************************************************************************
    '*  機能： 構内シートキーリリース
    '****************************************************************************************************************
    Private Sub fp_list2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list2.KeyDown

        Dim Key As Keys = e.KeyData
        Dim ld_row As Integer
        Dim ld_col As Integer


        ' Only Enter is handled. Edit mode is ended first so the typed value is committed before
        ' the cell is read.
        Select Case Key
            Case Keys.Enter

                fp_list2.EditMode = False
                '現在のセル位置を取得
                ld_row = fps_list2.ActiveRowIndex
                ld_col = fps_list2.ActiveColumnIndex

                '最終行
                If ld_row = (fps_list2.RowCount - 1) And ld_col = 0 Then
                    ' Column 0 holds the inquiry number. On the last row, a non-empty value is
                    ' processed and a new row is appended whatever ue_update_hassou returns. For
                    ' example, with RowCount 5 and the cursor at (4,0), row 4 is updated and the
                    ' cursor moves to (5,0). An empty value leaves the cursor where it is.
                    If fps_list2.Cells(ld_row, 0).Value IsNot Nothing AndAlso fps_list2.Cells(ld_row, 0).Value <> "" Then
                        ue_update_hassou(ld_row)
                        '行追加
                        ue_detail_add()
                        ld_row = ld_row + 1
                        ld_col = 0
                    Else
                        Exit Sub
                    End If
                Else
                    '列が最終行の場合
                    If ld_col = 0 Then
                        '行加算
                        ld_row = ld_row + 1
                        ' Column 0 of any earlier row goes straight down, and any other column
                        ' steps right.
                        ld_col = 0
                    Else
                        '列加算
                        ld_col = ld_col + 1
                    End If
                End If


                'セルの移動
                fps_list2.SetActiveCell(ld_row, ld_col)
                ' If the cell reached is locked, the same key event is replayed, so the cursor
                ' keeps stepping until it lands on an unlocked cell.
                If fps_list2.Cells(ld_row, ld_col).Locked Then
                    fp_list2_KeyDown(sender, e)
                End If


        End Select


    End Sub


    '****************************************************************************************************************
    '*       機能： データー入力モード中
    '****************************************************************************************************************
    Private Sub fp_list2_EditModeOff(sender As Object, e As EventArgs) Handles fp_list2.EditModeOff
        ' While a cell editor is open, keys go to EditingControl rather than the grid. EditModeOn
        ' attaches fp_list2_KeyDown there and this handler removes it. A new delegate for the same
        ' method and instance compares equal, so RemoveHandler finds the one that was added.
        Dim KeyEventHandler As New System.Windows.Forms.KeyEventHandler(AddressOf fp_list2_KeyDown)
        RemoveHandler Me.fp_list2.EditingControl.KeyDown, KeyEventHandler
    End Sub
    Private Sub fp_list2_EditModeOn(sender As Object, e As EventArgs) Handles fp_list2.EditModeOn
        Dim idw_order As FarPoint.Win.Spread.SheetView
        Dim ll_colno As Integer

        Dim KeyEventHandler As New System.Windows.Forms.KeyEventHandler(AddressOf fp_list2_KeyDown)
        AddHandler Me.fp_list2.EditingControl.KeyDown, KeyEventHandler
        idw_order = fp_list2.ActiveSheet
        ll_colno = idw_order.ActiveColumnIndex

        Select Case ll_colno
            Case 0
                ' The editor for column 0, the inquiry number, gets IME off so scanned or typed
                ' numbers arrive as plain characters.
                fp_list2.EditingControl.ImeMode = ImeMode.Off
        End Select

        idw_order = Nothing
    End Sub

    Private Sub dtp_hassou_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtp_hassou.KeyPress

        ' Enter in the ship date box moves focus to the scan grid, so scanning can start without
        ' the mouse.
        If e.KeyChar = ChrW(Keys.Return) Then
            fp_list2.Focus()

        End If
    End Sub

    Private Sub cb_barcode_calendar_Click(sender As Object, e As EventArgs) Handles cb_barcode_calendar.Click

        ' The calendar opens 25 pixels below the date box and is non-modal. The chosen day comes
        ' back through Click_day to setdate. If the box text cannot be parsed, the calendar keeps
        ' its own default date.
        Dim dlg As New Frm_Calendar()

        If dtp_hassou.Text <> "" Then
            Try
                dlg.idt_selectDate = Convert.ToDateTime(dtp_hassou.Text)
            Catch ex As Exception

            End Try
        End If

        dlg.Location = dtp_hassou.PointToScreen(New System.Drawing.Point(0, 25))
        AddHandler dlg.Click_day, AddressOf setdate
        dlg.Show()

    End Sub


    '****************************************************************************************************************
    '*  機能： コントロールイベントopen
    '****************************************************************************************************************
    Private Sub setdate(dt As Date)
        ' The date is written back in yyyy/MM/dd form, which ue_update_hassou later parses with
        ' Convert.ToDateTime.
        dtp_hassou.Text = dt.ToString("yyyy/MM/dd")

    End Sub


    ''' <summary>
    ''' A single empty row is appended at the end, which becomes the next scan line.
    ''' </summary>
    Private Sub ue_detail_add()

        Dim ll_row As Integer

        ll_row = fps_list2.RowCount

        Me.fps_list2.AddRows(ll_row, 1)

    End Sub

    '****************************************************************************************************************
    '*       機能： 構内明細　発送日更新
    '****************************************************************************************************************
    Private Function ue_update_hassou(r As Integer) As Boolean
        ' Uses the inquiry number in column 0 of row r to find the order line and sets its ship
        ' date. Returns False for a bad date, a failed query or update, or a line that already has
        ' a date. Returns True when nothing matches or the update succeeds. Messages go to column
        ' 1, and the slip number, sort number and registration date go to columns 2, 3 and 4.
        Dim ll_denno As Long
        Dim ldt_toroku As Date
        Dim ll_row As Long
        Dim stacomno As String = ""

        Dim ls_sql As String
        Dim ds_data As DataSet
        Dim ll_err As Boolean

        Dim ldt_hassoudt As Date        '発送日
        Dim lc_name As String           ' 届け先名
        Dim lc_junno As Long            '送り順

        Dim ldt_hasoudt As Date

        '問い合わせ番号を取得
        stacomno = fps_list2.Cells(r, 0).Value.ToString

        ' In VB, = Nothing on a String is also true for "", so this only turns a null string into
        ' an empty one.
        If stacomno = Nothing Then
            stacomno = ""
        End If

        Try
            ' The ship date is checked before any database access. A parse failure stops with a
            ' message box and writes nothing to the grid.
            ldt_hassoudt = Convert.ToDateTime(dtp_hassou.Text)
        Catch ex As Exception
            MessageBox.Show("発送日が指定されていないか、日付の形式が違っています。")
            Return False
        End Try

        '----------------------------------------
        '問い合わせ番号で伝票番号を取得するSELECT文を設定
        ls_sql = ""
        ' TOP 1 with ORDER BY den_toroku_dt DESC picks the newest Print_status record for this
        ' inquiry number and company. Single quotes in the values are doubled inside the string
        ' literals.
        ls_sql = " SELECT TOP 1 Print_status.Denno,   "
        ls_sql = ls_sql & " Print_status.den_toroku_dt,   "
        ls_sql = ls_sql & " Print_status.row_no,   "
        ls_sql = ls_sql & " Print_status.company_cd "
        ls_sql = ls_sql & " FROM Print_status "

        '条件　問い合わせ番号と会社
        ls_sql = ls_sql & " WHERE ( Print_status.Den_toiawase = '" & Replace(stacomno, "'", "''") & "' ) AND "
        ls_sql = ls_sql & " ( Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "')"

        ls_sql = ls_sql & " Order By den_toroku_dt DESC "

        'データセット作成
        ds_data = New DataSet

        'SELECT実効
        If cmn.modMSSSql.MySqlSelect(ls_sql, ds_data, True) = False Then
            ' A failed query is reported in column 1 with the exclamation sound.
            fps_list2.Cells(r, 1).Value = "問い合わせ番号の確認に失敗しました"
            System.Media.SystemSounds.Exclamation.Play()
            Return False
        End If

        '件数　　エラーなしの場合は１件必ずある
        If ds_data.Tables(0).Rows.Count <= 0 Then
            ' An unknown inquiry number returns True with a note rather than False, so the caller
            ' treats it as handled.
            fps_list2.Cells(r, 1).Value = "該当データ無し"
            System.Media.SystemSounds.Question.Play()
            Return True
        End If

        ' TOP 1 gives at most one row, so the loop only copies its slip number, registration date
        ' and row number.
        For Each MyDataRow As DataRow In ds_data.Tables(0).Rows
            ll_denno = Convert.ToInt64(MyDataRow("Denno"))          '伝票番号
            ldt_toroku = Convert.ToDateTime(MyDataRow("den_toroku_dt"))  '伝票登録日時
            ll_row = Convert.ToInt64(MyDataRow("row_no"))               '行No
        Next


        '----------------------------------------
        '伝票番号、伝票登録日時、行Noから発送日を取得するSELECT文を設定
        ls_sql = " SELECT hasou_dt, sort_no, kibo_hi, customer_name "
        ' The Buy_detail line is located by slip number, registration date cut to yyyy/MM/dd, row
        ' number and company.
        ls_sql = ls_sql & " FROM Buy_detail "

        ls_sql = ls_sql & " WHERE ( Buy_detail.Denno = " & ll_denno.ToString & " ) AND  "
        ls_sql = ls_sql & " ( Buy_detail.den_toroku_dt = '" & ldt_toroku.ToString("yyyy/MM/dd") & "' ) AND  "
        ls_sql = ls_sql & " ( Buy_detail.row_no = " & ll_row.ToString & " ) AND  "
        ls_sql = ls_sql & " ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )   ;"

        'データセット作成
        ds_data.Dispose()
        ds_data = New DataSet

        'SELECT実効
        ll_err = cmn.modMSSSql.MySqlSelect(ls_sql, ds_data, True)

        'エラーの確認（発行できないのも含む）
        If ll_err = False Then
            fps_list2.Cells(r, 1).Value = "注文データの確認に失敗しました。"
            System.Media.SystemSounds.Exclamation.Play()

            Return False

        End If

        '件数　　エラーなしの場合は１件必ずある ' 2017.08.23 修正

        If ds_data.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells(r, 1).Value = "注文データの該当データ無し"
            System.Media.SystemSounds.Question.Play()

            Return True
        End If


        lc_name = ""

        ' If several lines match, the values from the last row are the ones kept.
        For Each MyDataRow As DataRow In ds_data.Tables(0).Rows
            Try
                ldt_hasoudt = Convert.ToDateTime(MyDataRow("hasou_dt"))
            Catch ex As Exception
                ' A null or unparsable hasou_dt becomes Nothing, which for Date is its minimum
                ' value and is the test below for "not yet shipped".
                ldt_hasoudt = Nothing
            End Try

            lc_name = BlankCheckValue(MyDataRow("customer_name"), TypeS.Str).ToString
            lc_junno = Convert.ToInt64(MyDataRow("sort_no"))

        Next


        If ldt_hasoudt = Nothing Then

            '発送日・希望日データと発送日＋１日が同日の場合は更新（希望日が発送日より より１日未来）

            '問い合わせ番号、かつ、行Noからレコード追加するSQL文を設定
            ls_sql = " Update Buy_detail "
            ' Both hasou_dt and kibo_hi are set to the chosen ship date, using the same four keys
            ' as the SELECT.
            ls_sql = ls_sql & " SET hasou_dt = '" & ldt_hassoudt.ToString("yyyy/MM/dd") & "' ,"
            ls_sql = ls_sql & " kibo_hi =  '" & ldt_hassoudt.ToString("yyyy/MM/dd") & "'"
            ls_sql = ls_sql & " WHERE ( Buy_detail.Denno = " & ll_denno.ToString & " ) AND  "
            ls_sql = ls_sql & " ( Buy_detail.den_toroku_dt = '" & ldt_toroku.ToString("yyyy/MM/dd") & "' ) AND  "
            ls_sql = ls_sql & " ( Buy_detail.row_no = " & ll_row.ToString & " ) AND  "
            ls_sql = ls_sql & " ( Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )   ;"

            'UPDATE実効
            If cmn.modMSSSql.MySqlUpdate(ls_sql, True) = False Then
                'エラーの場合はここ
                fps_list2.Cells(r, 1).Value = "発送日の更新に失敗しました。    届け先名:" & lc_name
                ' A failed update reports the recipient name with the error and returns False.
                System.Media.SystemSounds.Exclamation.Play()
                Return False

            End If

            '更新が終了
            '更新OKにて表示

            fps_list2.Cells(r, 1).Value = "OK    届け先名:" & lc_name

            ' The slip number is zero-padded to six digits, for example 42 becomes "000042".
            fps_list2.Cells(r, 2).Value = ll_denno.ToString.PadLeft(6, "0"c)
            fps_list2.Cells(r, 4).Value = ldt_toroku.ToString("yyyy/MM/dd")
            fps_list2.Cells(r, 3).Value = lc_junno.ToString

            System.Media.SystemSounds.Asterisk.Play()


        Else
            ' A line that already has a ship date is left unchanged in the database. Its details
            ' are shown with a warning sound, and the result is False.
            fps_list2.Cells(r, 1).Value = "発送日設定済み    届け先名:" & lc_name
            fps_list2.Cells(r, 2).Value = ll_denno.ToString.PadLeft(6, "0"c)
            fps_list2.Cells(r, 4).Value = ldt_toroku.ToString("yyyy/MM/dd")
            fps_list2.Cells(r, 3).Value = lc_junno.ToString

            System.Media.SystemSounds.Question.Play()

            Return False

        End If

        Return True

    End Function


    '----------------------------------------------------------------------------------------------

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' Dispatches by button column. Column 2 opens a calendar, column 0 is the check box,
        ' column 3 opens the order form, and columns 7, 19 and 25 start a product lookup.
        Dim rect As Rectangle

        If e.Column = 2 Then

            '発送Boxの座標
            rect = fp_list.GetCellRectangle(0, 0, e.Row, 1)

            '呼出先のフォーム指定
            Dim dlg As New Frm_Calendar()

            ' The calendar is placed under the column 1 cell of the clicked row, offset by the
            ' default row height. An existing value in column 1 is preselected.
            dlg.Location = fp_list.PointToScreen(New Point(rect.X, CInt(rect.Y + (fps_list.Rows.Default.Height()))))

            If fps_list.Cells(e.Row, 1).Value IsNot Nothing Then
                dlg.idt_selectDate = Convert.ToDateTime(fps_list.Cells(e.Row, 1).Value)

            End If
            ' detail_dataset writes into the row whose button opened the calendar.
            Dim ll_calrow As Integer = e.Row
            AddHandler dlg.Click_day, Sub(dt As Date) detail_dataset(dt, ll_calrow)

            'カレンダーフォームの表示
            dlg.Show()


        ElseIf e.Column = 0 Then
            ' A Shift-click fills every row from il_lastclickedrow to the clicked row, inclusive
            ' and in either direction. Each row is checked, gets idt_date in column 1 and has
            ' column 33 set to 1. For example, an anchor of 2 and a click on 5 fill rows 2 to 5.
            ' The anchor is not moved, so further Shift-clicks extend from the same row.
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                Dim ll_row As Integer
                Dim i As Integer

                '問い合わせ番号が選択された時だけ処理する
                ll_row = e.Row
                If il_lastclickedrow > ll_row Then
                    For i = il_lastclickedrow To ll_row Step -1
                        fps_list.Cells(i, 0).Value = True
                        fps_list.Cells(i, 1).Value = idt_date
                        fps_list.Cells(i, 33).Value = 1
                    Next
                Else
                    For i = il_lastclickedrow To ll_row
                        fps_list.Cells(i, 0).Value = True
                        fps_list.Cells(i, 1).Value = idt_date
                        fps_list.Cells(i, 33).Value = 1

                    Next
                End If
            Else
                ' A plain click reads the new check state. Checked copies idt_date, the last date
                ' chosen through the calendar, into column 1, and unchecked clears it. Both mark
                ' column 33 and make this row the Shift anchor.
                If Convert.ToBoolean(fps_list.Cells(e.Row, 0).Value) Then
                    fps_list.Cells(e.Row, 1).Value = idt_date
                    fps_list.Cells(e.Row, 33).Value = 1
                Else
                    fps_list.Cells(e.Row, 1).Value = Nothing
                    fps_list.Cells(e.Row, 33).Value = 1
                End If
                il_lastclickedrow = e.Row
            End If

        ElseIf e.Column = 3 Then
            Dim ll_denno As Long
            Dim ldt_date As Date
            Dim ll_meisaino As Long
            ' Columns 31, 30 and 32 hold the slip number, date and line number that identify the
            ' order line opened in the modal frm_uketuke.
            ll_denno = Convert.ToInt64(fps_list.Cells(e.Row, 31).Value)
            ldt_date = Convert.ToDateTime(fps_list.Cells(e.Row, 30).Value)
            ll_meisaino = Convert.ToInt64(fps_list.Cells(e.Row, 32).Value)

            Dim obj As frm_uketuke = New frm_uketuke(ClsGloval)
            obj.ue_query(ll_denno, ldt_date, ClsGloval.gs_company, ll_meisaino)
            obj.ShowDialog()
            obj.Dispose()

            'データを取得する
            ue_query()

            Dim r, rct As Long
            rct = fps_list.RowCount - 1

            For r = 0 To rct
                ' After the refresh, the row with the same three keys is made active and scrolled
                ' to the top of the view. If it is gone, the loop ends without moving.
                If fps_list.Cells(r, 31).Value = ll_denno And ldt_date = fps_list.Cells(r, 30).Value And ll_meisaino = fps_list.Cells(r, 32).Value Then
                    fps_list.ActiveRowIndex = r
                    fp_list.SetViewportTopRow(0, r)
                    Exit For
                End If
            Next

        ElseIf e.Column = 7 Then
            fps_list.ActiveRowIndex = e.Row
            ' The product code is read from the column to the left of the button: columns 6, 18
            ' and 24 pair with kinds 1, 2 and 3.
            Call LookUpSyohin(1, BlankCheckValue(fps_list.Cells(e.Row, 6).Value, cmn.cmnModule.TypeS.Str))

        ElseIf e.Column = 19 Then
            fps_list.ActiveRowIndex = e.Row
            Call LookUpSyohin(2, BlankCheckValue(fps_list.Cells(e.Row, 18).Value, cmn.cmnModule.TypeS.Str))

        ElseIf e.Column = 25 Then
            fps_list.ActiveRowIndex = e.Row
            Call LookUpSyohin(3, BlankCheckValue(fps_list.Cells(e.Row, 24).Value, cmn.cmnModule.TypeS.Str))

        End If
    End Sub

    ''' <summary>
    ''' Called from the calendar for the row captured when it opened. The date is stored in idt_date
    ''' so later check-box clicks reuse it, and column 33 is flagged like the other date changes.
    ''' </summary>
    Private Sub detail_dataset(dt As Date, row As Integer)
        fps_list.Cells(row, 1).Value = dt.ToString("yyyy/MM/dd")
        idt_date = dt
        fps_list.Cells(row, 33).Value = 1

    End Sub


    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader Then
            Exit Sub
        End If

        ' On a column header, Ctrl plus right-click opens cms_header at the click point, but only
        ' once tags is set. Any other header click does nothing.
        If e.ColumnHeader Then
            '------out_OCR 2016.04.28-------------------------------------------------------------------------------------------------------------------------------------------------------------------


            If tags Is Nothing Then
                Exit Sub
            End If

            If My.Computer.Keyboard.CtrlKeyDown = True Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If

            '------out_OCR 2016.04.28-------------------------------------------------------------------------------------------------------------------------------------------------------------------

            Exit Sub
        End If

        '行選択
        fps_list.ActiveRowIndex = e.Row

    End Sub

    ''' <summary>
    ''' Enter is disabled for fp_list in the same way as for fp_list2, leaving movement to
    ''' fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim cmap As New FarPoint.Win.Spread.InputMap
        cmap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        cmap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub


    Private Sub fp_list_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Dim Key As Keys = e.KeyData
        Dim ld_row As Integer
        Dim ld_col As Integer


        Select Case Key
            Case Keys.Enter

                ' Enter on the last column of the last row keeps the same cell. Enter on the last
                ' column of any other row wraps to column 0 of the next row.
                fp_list.EditMode = False
                '現在のセル位置を取得
                ld_row = fps_list.ActiveRowIndex
                ld_col = fps_list.ActiveColumnIndex


                '最終行 最終項目なら
                If ld_row = (fps_list.RowCount - 1) And ld_col = column_maxNo Then

                    '列が最終行の場合
                ElseIf ld_col = column_maxNo Then

                    '行加算
                    ld_row = ld_row + 1
                    '列を０(デフォルトへ戻します)
                    ld_col = 0

                ElseIf ld_col = 1 Then
                    ' Fixed jumps skip columns: from 1 to 6 passes columns 2 to 5, and from 6 to
                    ' 8, 18 to 20 and 24 to 26 pass the lookup buttons in 7, 19 and 25.
                    ld_col = 6

                ElseIf ld_col = 6 Then
                    ld_col = 8

                ElseIf ld_col = 18 Then
                    ld_col = 20

                ElseIf ld_col = 24 Then
                    ld_col = 26

                Else
                    ld_col = ld_col + 1
                End If


                'セルの移動
                fps_list.SetActiveCell(ld_row, ld_col)

                ' A locked cell or a locked column replays the key, so the cursor continues to the
                ' next editable position.
                If fps_list.Cells(ld_row, ld_col).Locked OrElse
                    fps_list.Columns(ld_col).Locked Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub

End Class
