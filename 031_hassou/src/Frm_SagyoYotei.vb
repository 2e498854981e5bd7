' Shows the task schedule rows in t_task for the current company and a date range in a Spread
' grid, and writes the user's edits back. ue_query fills the grid. It keeps each row's id in
' hidden column 5, and it keeps the date the row was loaded with in the Tag of its date cell. Grid
' events set the hidden column 6 flag to 1 and set mod_flg whenever a row is edited. ue_update
' first runs ue_preupdate, which drops blank new rows and checks dates. It then inserts rows that
' have no id, updates flagged rows and reloads. Deleting and saving raise ParentQuery, and closing
' with unsaved edits offers to save.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.modMSAccess
Imports cmn.Frm_Calendar

Public Class Frm_SagyoYotei
    Implements cls.If_plugin

    ''' <summary>
    ''' Raised only after a delete or a save has gone through, so the host can refresh its own view.
    ''' </summary>
    Public Event ParentQuery()

#Region "共通インターフェース"
    ''' <summary>
    ''' 値をコピーして受け取る
    ''' </summary>
    ReadOnly Property GetValue() Implements cls.If_plugin.GetValue
        Get
            ' Returns the object held in ClsGloval, which SetValue assigned.
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' アドレスで値を受け取る
    ''' </summary>
    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Load reads gs_zoom and gdt_season from this object, and every query and write reads
        ' gs_company, so the host sets it before the form is shown.
        ClsGloval = val
    End Sub

#End Region
#Region "宣言"
    ''' <summary>
    ''' The last column that Enter navigation visits, the completion check. Pressing Enter there
    ''' wraps to column 0 of the next row.
    ''' </summary>
    Dim column_maxNo As Integer = 4

    Dim gs_selectforecolor As New Color
    Dim gs_selectbackcolor As New Color
    ''' <summary>
    ''' Set by cell changes, by column 3 button clicks and by calendar date picks. It is cleared
    ''' only at the end of a ue_update that got through every row, and it is checked when the form
    ''' closes.
    ''' </summary>
    Dim mod_flg As Boolean = False
    Dim id_hiduke As Date = Date.Today.Date
#End Region

#Region "フォーム終了時処理"

    ''' <summary>
    ''' Choosing No discards the edits. Closing goes on whatever the save returns, because e.Cancel
    ''' is never set.
    ''' </summary>
    Private Sub Frm_SagyoYotei_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim result As DialogResult

        If mod_flg = True Then
            result = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If

        'サイズを保存
        My.Settings.looksize = Me.Size
        ' Persists the size so that the next Load can restore it.
        My.Settings.Save()
    End Sub
#End Region

#Region "フォームロード時"

    Private Sub Frm_SagyoYotei_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Turns GcResize1's resizing on or off from the host's zoom setting.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.Size = My.Settings.looksize

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Dim idt_kensaku1 As Date
        Dim idt_kensaku2 As Date
        Dim idt_season1 As Date
        Dim celtyp_d As FarPoint.Win.Spread.CellType.DateTimeCellType

        '販売業態期首日でのセットは桁落ちがあるのでここで対処
        idt_kensaku1 = Date.Today.Date
        ' The start box gets day 01 of gdt_season's month. For example, a season date on day 15 of
        ' month 10 gives day 01 of month 10 of the same year. When gdt_season is Nothing, a fixed
        ' start date is used instead.
        If ClsGloval.gdt_season <> Nothing Then
            idt_kensaku2 = Date.Parse(ClsGloval.gdt_season.Date.Year.ToString + "/" + _
                                        ClsGloval.gdt_season.Date.Month.ToString("00") + "/01")
        Else
            idt_kensaku2 = Date.Parse("2005/04/01")
        End If
        ' Rebuilds today from its year, month and day, so the end box shows today.
        idt_season1 = Date.Parse(idt_kensaku1.Year.ToString + "/" + _
                                        idt_kensaku1.Month.ToString("00") + "/" + _
                                        idt_kensaku1.Day.ToString("00"))
        ' ue_query at the end of Load reads these two boxes. The first listing therefore runs from
        ' the season month start to today.
        txt_dts.Text = idt_kensaku2.Date
        txt_dte.Text = idt_season1.Date

        'エンターキーの機能抑止
        Call EnterKeyOff()


        ' These hidden columns hold the database id and the row's edit flag. Delete, preupdate and
        ' update all read them.
        fps_list.Columns(5).Visible = False 'ID
        fps_list.Columns(6).Visible = False '更新FLG

        ' Column 0 becomes a date cell whose default is today.
        celtyp_d = New FarPoint.Win.Spread.CellType.DateTimeCellType
        celtyp_d.DateDefault = Date.Today.Date
        fps_list.Columns(0).CellType = celtyp_d


        Call ue_query()
    End Sub

#End Region

#Region "作業予定 追加"
    ''' <summary>
    ''' Appends an empty row at the end, scrolls it to the top of the view and puts the cursor in
    ''' its date cell. The row has no id, so ue_update inserts it if it is flagged, and ue_preupdate
    ''' removes it if it is not.
    ''' </summary>
    Private Sub ue_detail_add()
        Dim lint_newrow As Integer

        lint_newrow = fps_list.RowCount
        fps_list.AddRows(lint_newrow, 1)
        fp_list.SetViewportTopRow(0, lint_newrow)
        fps_list.ActiveRowIndex = lint_newrow
        fps_list.SetActiveCell(lint_newrow, 0)
        fp_list.Select()

    End Sub

#End Region

#Region "作業予定 削除"
    Private Sub ue_detail_delete()
        Dim result As DialogResult
        Dim gs_id As String = Nothing
        Dim gs_hiduke As String = Nothing
        Dim lint_cur As Integer
        Dim lstr_sql As String
        Dim lstr_param() As String
        Dim lstr_value() As String

        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        ' Column 5 is hidden, so the selection covers columns 0 to 4 only. This highlights the row
        ' before the user is asked to confirm.
        lint_cur = fps_list.ActiveRowIndex '選択されている行を取得
        fps_list.SetActiveCell(lint_cur, 5)
        fps_list.AddSelection(lint_cur, 0, 1, 5) 'この時点で指定の行が反転する
        result = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If

        ' The key values come from the hidden id and from the Tag date. A row whose visible date
        ' was edited therefore still matches the stored row.
        If IsNothing(fps_list.Cells(lint_cur, 5).Value) <> True Then
            gs_id = fps_list.Cells(lint_cur, 5).Value.ToString
        End If

        If IsNothing(fps_list.Cells(lint_cur, 0).Tag) <> True Then
            gs_hiduke = CDate(fps_list.Cells(lint_cur, 0).Tag).ToString("yyyy/MM/dd")
        End If

        If gs_id <> Nothing Then
            lstr_param = New String() {"", "", ""}
            lstr_value = New String() {"", "", ""}
            ' The row is matched by id, the date it was loaded with and the current company. Rows
            ' without an id exist only in the grid and are just removed from it.
            lstr_sql = " Delete From t_task Where id = ? and hiduke = ? and company_cd = ?"
            lstr_param(0) = "@id"
            lstr_value(0) = gs_id
            lstr_param(1) = "@hiduke"
            lstr_value(1) = gs_hiduke
            lstr_param(2) = "@com"
            lstr_value(2) = ClsGloval.gs_company

            ' When the delete fails, the row stays in the grid and the handler stops before the
            ' confirmation message and ParentQuery.
            If ParmExecute(lstr_sql, lstr_param, lstr_value, True) = False Then
                Exit Sub
            End If
        End If

        ' mod_flg is left as it was. Other rows that are still flagged can still be saved.
        fps_list.RemoveRows(lint_cur, 1)
        fps_list.ClearSelection()
        sWaitTime(1000, "削除しました")
        RaiseEvent ParentQuery()
    End Sub

#End Region

#Region "更新時"

    ''' <summary>
    ''' Walks every row before a save. It removes rows that have no id and no edit flag, which
    ''' includes the trailing blank row from ue_query. It stops at the first flagged row that has no
    ''' date and reports that row's number counted from 1. An empty grid returns False, so ue_update
    ''' does nothing.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        Dim id_hiduke As Date
        Dim gs_id As String
        Dim lint_cur As Integer

        If fps_list.RowCount <= 0 Then
            ue_preupdate = False
            Exit Function
        End If

        lint_cur = 0
        While lint_cur < fps_list.RowCount
            If IsNothing(fps_list.Cells(lint_cur, 5).Value) <> True Then
                gs_id = CStr(fps_list.Cells(lint_cur, 5).Value)
            Else
                gs_id = Nothing
            End If

            If IsNothing(fps_list.Cells(lint_cur, 0).Value) <> True Then
                id_hiduke = CDate(fps_list.Cells(lint_cur, 0).Value)
            Else
                id_hiduke = Nothing
            End If

            ' A new row's flag cell is empty, and an empty value compares equal to 0, so such a
            ' row counts as unedited. After a removal the index steps back, so the row that moved
            ' up into this position is checked next.
            If gs_id = Nothing And fps_list.Cells(lint_cur, 6).Value = 0 Then
                fps_list.RemoveRows(lint_cur, 1)
                lint_cur -= 1
            ElseIf id_hiduke = Nothing And fps_list.Cells(lint_cur, 6).Value = 1 Then
                MessageBox.Show((lint_cur + 1).ToString + "行目の日付が入力されていません。" + vbCrLf + _
                                "日付を入力するか行を削除して下さい。", "確認")
                ue_preupdate = False
                Exit Function
            End If
            lint_cur += 1
        End While

        ue_preupdate = True
    End Function

    ''' <summary>
    ''' Rebuilds the grid from t_task for the range in the two date boxes. It orders rows by date,
    ''' then by id, and always ends with one blank row for entry.
    ''' </summary>
    Private Sub ue_query()
        Dim lstr_sql As String
        Dim ds As New DataSet
        Dim id_fr As Date
        Dim id_to As Date
        Dim lin_cur As Integer

        Try
            ' The implicit Text-to-Date conversion throws on text that is not a date. The catch
            ' reports it and puts focus back on the bad box.
            id_fr = txt_dts.Text

        Catch ex As Exception
            MessageBox.Show("日付の指定が間違っています。")
            txt_dts.Focus()
            Exit Sub
        End Try

        Try
            id_to = txt_dte.Text

        Catch ex As Exception
            MessageBox.Show("日付の指定が間違っています。")
            txt_dte.Focus()
            Exit Sub
        End Try

        ' A start date later than the end date is rejected. Equal dates are allowed and list a
        ' single day.
        If id_fr > id_to Then
            MessageBox.Show("日付の指定が間違っています。")
            txt_dts.Focus()
            Exit Sub
        End If

        lstr_sql = "Select id, hiduke, comment, tanto, kanryo_flg From t_task " + vbCrLf
        lstr_sql += "Where company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' and " + vbCrLf
        lstr_sql += "hiduke between '" + id_fr.ToString("yyyy/MM/dd") + "' and '" + id_to.ToString("yyyy/MM/dd") + "' " + vbCrLf
        lstr_sql += "Order By hiduke, id"

        Me.Cursor = Cursors.WaitCursor
        ' When the select fails, the grid keeps its old contents and only the cursor is restored.
        If MySqlSelect(lstr_sql, ds, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Clears every row. Reloading therefore drops any grid edits that were not saved.
        fps_list.RowCount = 0
        lin_cur = 0

        If ds.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In ds.Tables(0).Rows
                fps_list.AddRows(lin_cur, 1)
                ' The value can be edited, but the Tag keeps the loaded date. Update and delete
                ' use the Tag to find the stored row.
                fps_list.Cells(lin_cur, 0).Value = r.Item("hiduke")
                fps_list.Cells(lin_cur, 0).Tag = r.Item("hiduke")
                If BlankCheckValue(r.Item("tanto"), TypeS.Str) <> "" Then
                    fps_list.Cells(lin_cur, 2).Value = BlankCheckValue(r.Item("tanto"), TypeS.Str)
                End If
                If BlankCheckValue(r.Item("comment"), TypeS.Str) <> "" Then
                    fps_list.Cells(lin_cur, 3).Value = BlankCheckValue(r.Item("comment"), TypeS.Str)
                End If
                ' Only the text "1" gives a checked box. Any other value, including NULL, gives
                ' unchecked.
                If r.Item("kanryo_flg").ToString = "1" Then
                    fps_list.Cells(lin_cur, 4).Value = True
                Else
                    fps_list.Cells(lin_cur, 4).Value = False
                End If

                ' Column 6 is left empty, so freshly loaded rows count as unchanged until an event
                ' flags them.
                fps_list.Cells(lin_cur, 5).Value = r.Item("id")
                lin_cur += 1
            Next
        End If

        ' This blank row is discarded by ue_preupdate at save time unless the user edits it.
        fps_list.AddRows(lin_cur, 1)
        fp_list.SetViewportTopRow(0, lin_cur)
        fps_list.ActiveRowIndex = lin_cur
        fp_list.Select()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves after ue_preupdate passes. Rows without an id are inserted, and rows with an id are
    ''' updated only when flagged. The grid is then reloaded, mod_flg is cleared and ParentQuery is
    ''' raised.
    ''' </summary>
    Private Sub ue_update()
        Dim lint_cur As Integer = 0
        Dim lstr_sql As String
        Dim lin_param() As String
        Dim lin_value() As String

        If ue_preupdate() = False Then
            Exit Sub
        End If

        Dim lstr_id As String
        Dim lstr_hiduke As String
        Dim lstr_tanto As String
        Dim lstr_comment As String
        Dim lstr_kanryo As String

        While lint_cur < fps_list.RowCount
            If IsNothing(fps_list.Cells(lint_cur, 5).Value) <> True Then
                lstr_id = CStr(fps_list.Cells(lint_cur, 5).Value)
            Else
                lstr_id = Nothing
            End If
            ' Every row that reaches this point has a date. Unflagged new rows were removed,
            ' flagged rows were checked for a date, and loaded rows came with one.
            lstr_hiduke = CDate(fps_list.Cells(lint_cur, 0).Value).ToString("yyyy/MM/dd")
            lstr_tanto = CStr(BlankCheckValue(fps_list.Cells(lint_cur, 2).Value, TypeS.Str))
            lstr_comment = CStr(BlankCheckValue(fps_list.Cells(lint_cur, 3).Value, TypeS.Str))
            ' A ticked box is stored as "1" and anything else as "0".
            If fps_list.Cells(lint_cur, 4).Value Then
                lstr_kanryo = "1"
            Else
                lstr_kanryo = "0"
            End If

            ' The value arrays are filled in the same order as the ? marks in the statement.
            lin_param = New String() {"", "", "", "", "", "", ""}
            lin_value = New String() {"", "", "", "", "", "", ""}

            ' A row with no id is inserted even without a flag check, because ue_preupdate has
            ' already removed the unflagged new rows.
            If lstr_id = Nothing Then

                lstr_sql = " Insert Into t_task( hiduke, "
                lstr_sql += "tanto,"
                lstr_sql += "comment,"
                lstr_sql += "kanryo_flg,"
                lstr_sql += "company_cd )"
                lstr_sql += "values( ?, ?, ?, ?, ? )"

                lin_param(0) = "@hiduke"
                lin_value(0) = lstr_hiduke
                lin_param(1) = "@tanto"
                lin_value(1) = lstr_tanto
                lin_param(2) = "@comment"
                lin_value(2) = lstr_comment
                lin_param(3) = "@kanryo_flg"
                lin_value(3) = lstr_kanryo
                lin_param(4) = "@company_cd"
                lin_value(4) = ClsGloval.gs_company

                ' A failed write stops the loop. Rows before it are already written and unflagged,
                ' mod_flg stays set and the grid is not reloaded.
                If ParmExecute(lstr_sql, lin_param, lin_value, True) = False Then
                    Exit Sub
                End If

            Else
                ' Loaded rows are written only when their column 6 flag is 1. The row is matched
                ' by id, company and the date it was loaded with.
                If fps_list.Cells(lint_cur, 6).Value = 1 Then
                    lstr_sql = " Update t_task Set "
                    lstr_sql += " hiduke = ?, "
                    lstr_sql += " tanto = ?, "
                    lstr_sql += " comment = ?, "
                    lstr_sql += " kanryo_flg = ? "
                    ' The hiduke parameter is given twice. The first takes the new date, and the
                    ' last takes the loaded date from the Tag.
                    lstr_sql += " Where id = ? and company_cd = ? and hiduke = ?"
                    lin_param(0) = "@hiduke"
                    lin_value(0) = lstr_hiduke
                    lin_param(1) = "@tanto"
                    lin_value(1) = lstr_tanto
                    lin_param(2) = "@comment"
                    lin_value(2) = lstr_comment
                    lin_param(3) = "@kanryo_flg"
                    lin_value(3) = lstr_kanryo
                    lin_param(4) = "@id"
                    lin_value(4) = lstr_id
                    lin_param(5) = "@company_cd"
                    lin_value(5) = ClsGloval.gs_company
                    lin_param(6) = "@hiduke_old"
                    lin_value(6) = CDate(fps_list.Cells(lint_cur, 0).Tag).ToString("yyyy/MM/dd")

                    If ParmExecute(lstr_sql, lin_param, lin_value, True) = False Then
                        Exit Sub
                    End If

                End If
            End If

            ' The flag is cleared after each row is processed, whether it was written or skipped.
            fps_list.Cells(lint_cur, 6).Value = 0 '更新フラグ解除
            lint_cur += 1


        End While

        '再検索
        ue_query()

        ' mod_flg is cleared only after every row has gone through and the grid has been reloaded.
        mod_flg = False
        sWaitTime(1000, "保存しました")
        RaiseEvent ParentQuery()
    End Sub

#End Region

#Region "エンターキー機能抑止"
    ''' <summary>
    ''' Maps Enter to no action in the grid's input map. The grid's own Enter movement then does
    ''' nothing, and fp_list_KeyDown decides where the cursor goes.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim inMap As New FarPoint.Win.Spread.InputMap

        inMap = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

#End Region

#Region "グリッドのイベント　ボタンクリック"
    ''' <summary>
    ''' For a column 1 button, a calendar opens just below that cell and starts at the row's current
    ''' date if it has one. The row index is copied into a local, so the picked date goes to the row
    ''' that opened the calendar.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 1
                Dim lrect_cell As Rectangle


                lrect_cell = fp_list.GetCellRectangle(0, 0, e.Row, 1)
                Dim lfrm_cal As New cmn.Frm_Calendar
                lfrm_cal.Location = fp_list.PointToScreen(New Point(lrect_cell.X, _
                                                                lrect_cell.Y + _
                                                                fps_list.Rows.Default.Height))


                If fps_list.Cells(e.Row, 0).Value Is Nothing Then
                Else
                    lfrm_cal.idt_selectDate = CDate(fps_list.Cells(e.Row, 0).Value)
                End If

                Dim ln_calrow As Integer = e.Row
                AddHandler lfrm_cal.Click_day, Sub(dt As Date) SetDateOfCalendar(dt, ln_calrow)
                lfrm_cal.Show()
            Case 3
                fps_list.Cells(e.Row, 6).Value = 1 'フラグon
                mod_flg = True
        End Select
    End Sub
    ''' <summary>
    ''' Writes the picked date as yyyy/MM/dd text, flags the row for saving and moves on to column
    ''' 2.
    ''' </summary>
    Private Sub SetDateOfCalendar(ByVal dt As Date, ByVal row As Integer)
        fps_list.Cells(row, 0).Value = dt.ToString("yyyy/MM/dd")
        mod_flg = True
        fps_list.Cells(row, 6).Value = 1 'フラグon
        fps_list.SetActiveCell(row, 2)
    End Sub
#End Region

#Region "グリッドのイベント CellClick Changeイベント"
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Clicks on the row and column headers are ignored, and only data cells move the active
        ' row.
        If e.RowHeader Then
            Exit Sub
        End If
        If e.ColumnHeader Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row
    End Sub
    ''' <summary>
    ''' Any edit to a cell flags its row and marks the form as modified.
    ''' </summary>
    Private Sub fp_list_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        fps_list.Cells(e.Row, 6).Value = 1
        mod_flg = True

    End Sub

#End Region

#Region "グリッドのイベント EditModeOff、EditModeOn時、グリッドKeyDown"
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' Removes the KeyDown handler from the editor that is closing. Without this, handlers
        ' would pile up on controls that get reused.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        ' While a cell is being edited, the editing control gets the keys, so it is hooked to the
        ' same Enter navigation.
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex

                Case 2, 3
                    ' The assignee and comment columns switch the IME to Hiragana for Japanese
                    ' text entry.
                    fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Hiragana

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Moves the cursor on Enter. From column 0 it skips to column 2, passing the calendar button.
    ''' From columns 2 and 3 it steps one column right. From column 4 it wraps to column 0 of the
    ''' next row, and on the last row it first appends a row. Enter with a modifier key does not
    ''' match this case.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        Dim keydata As Keys = e.KeyData

        Select Case keydata
            Case (Keys.Enter Or Keys.None)
                fp_list.EditMode = False
                Dim lint_r As Integer = fps_list.ActiveRowIndex '行を取得
                Dim lint_c As Integer = fps_list.ActiveColumnIndex '列を取得

                If lint_r = fps_list.RowCount - 1 And lint_c = column_maxNo Then
                    '行追加
                    ue_detail_add()
                    lint_r += 1
                    lint_c = 0
                ElseIf lint_c = column_maxNo Then
                    lint_r = lint_r + 1
                    lint_c = 0
                ElseIf lint_c = 0 Then
                    lint_c = 2
                Else
                    lint_c += 1
                End If

                fps_list.SetActiveCell(lint_r, lint_c)

                ' The recursive call reads the new active cell, so it keeps stepping until it
                ' reaches a cell that is not locked.
                If fps_list.Cells(lint_r, lint_c).Locked = True Then
                    '項目が Disable の場合は次の項目から処理する
                    Call fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub

#End Region

#Region "表示ボタン押下時"

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_detail_add.Click
        ue_detail_add()
    End Sub

    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        ue_detail_delete()
    End Sub
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_query()
    End Sub
    ''' <summary>
    ''' Opens a calendar at the start date. Text that is not a date is ignored, so the calendar
    ''' opens without a preset date.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        Dim lfrm_cal As New cmn.Frm_Calendar

        If txt_dts.Text = "" Then
        Else
            Try
                lfrm_cal.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try

        End If
        ' The popup is placed 20 pixels below the top-left corner of the box.
        lfrm_cal.Location = txt_dts.PointToScreen(New Point(0, 20))
        AddHandler lfrm_cal.Click_day, AddressOf setdate_s
        lfrm_cal.Show()
    End Sub
    Private Sub setdate_s(dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        Dim lfrm_cal As New cmn.Frm_Calendar

        If txt_dte.Text = "" Then
        Else
            Try
                lfrm_cal.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If
        lfrm_cal.Location = txt_dte.PointToScreen(New Point(0, 20))
        AddHandler lfrm_cal.Click_day, AddressOf setdate_e
        lfrm_cal.Show()
    End Sub
    Private Sub setdate_e(dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Enter moves focus from the start box to the end box, and from there to the search button. It
    ''' does not run the search.
    ''' </summary>
    Private Sub txt_dts_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_dts.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_dte.Select()
        End If
    End Sub

    Private Sub txt_dte_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_dte.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Select()
        End If
    End Sub

#End Region

End Class
