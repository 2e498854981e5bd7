' Maintains two per-company lists of customer classification names, one per tab, each edited in a
' spreadsheet grid and kept in its own table (m_cust_bunrui for the first tab, m_cust_bunrui2 for
' the second). Each grid uses four columns: the visible name (0), the hidden name as last loaded
' or saved (1, the key that tells an insert from an update), a hidden change flag (2) and the
' search code (3). The query routines load rows and always add one blank row for entry. Cell edits
' set the row flag and the form-wide mod_flg, and the preupdate routines validate before the
' update routines write rows. Save, delete, add and print buttons act on whichever tab is
' selected, and leaving the tab or closing the form while mod_flg is set offers to save first.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports System
Imports System.ComponentModel
Imports GrapeCity.Win
Imports cmn
''' <summary>
''' お客様分類登録
''' </summary>
''' <remarks></remarks>
Partial Public Class Frm_cust_bunrui
    Implements cls.If_plugin
    ''' <summary>
    ''' Index of the last grid column. Enter navigation wraps to the next row when it leaves this
    ''' column.
    ''' </summary>
    Private column_maxNo As Integer = 3
    ''' <summary>
    ''' Selection colours. Both stay empty until Load fills them by reference from the user's
    ''' personal colour settings.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing
    ''' <summary>
    ''' Paired with gs_selectforecolor and applied to the selection of both grids.
    ''' </summary>
    Private gs_selectbackcolor As Color = Nothing
    ''' <summary>
    ''' One unsaved-changes flag shared by both tabs. Any cell change sets it, and only a save that
    ''' completes every row clears it. Close and tab-switch prompts read it.
    ''' </summary>
    Private mod_flg As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so printDocument1_PrintPage can draw the captured screen when Print is
    ''' called.
    ''' </summary>
    Private WithEvents printDocument1 As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Screen capture taken by CaptureScreen and drawn by the print handler. Each new capture
    ''' disposes the previous bitmap.
    ''' </summary>
    Private memoryImage As Bitmap

    '画面終了時確認
    Private Sub Frm_cust_bunrui_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when an edit has not yet been saved. Answering No lets the form
        ' close and discards the edits.
        If mod_flg = True Then
            Dim r As DialogResult
            r = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", _
            MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)

            ' Saves through the routine for the tab on screen. Each update routine clears mod_flg
            ' only when every row has been written.
            If r = DialogResult.Yes Then
                If GcTabControl1.SelectedIndex = 0 Then
                    ue_update()
                Else
                    ue_update2()
                End If
                ' The form stays open while the edits remain unsaved.
                If mod_flg = True Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+S saves the current tab, the same as the save button.
    ''' </summary>
    Private Sub Frm_cust_bunrui_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            ' Focus moves to the save button before saving, so a value still being typed in the
            ' grid is taken out of edit before the rows are read.
            cb_update.Focus()
            If GcTabControl1.SelectedIndex = 0 Then
                ue_update()
            Else
                ue_update2()
            End If
        End If
    End Sub

    Private Sub Frm_cust_bunrui_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The global zoom setting decides whether GcResize1 may rescale the controls.
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized
        '個人色設定情報取得
        cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        '選択行反転
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        ' Both grids show the selected row in the user's personal colours.
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        'キーオフ
        Call EnterKeyOff()
        ' Hides column 1 (the stored name used as the row's key) and column 2 (the change flag).
        ' The user sees only the name and the search code.
        fps_list.Columns(1).Visible = False  '2015/01/20
        fps_list.Columns(2).Visible = False  '2015/01/20

        fps_list2.SelectionStyle = SelectionStyles.SelectionColors
        fps_list2.SelectionBackColor = gs_selectbackcolor
        fps_list2.SelectionForeColor = gs_selectforecolor
        'キーオフ
        Call EnterKeyOff2()
        fps_list2.Columns(1).Visible = False  '2015/01/20
        fps_list2.Columns(2).Visible = False  '2015/01/20

        ' Only the first tab's grid is loaded at startup. The second tab loads when it is
        ' selected.
        Call ue_query()
    End Sub

    Private Sub GcTabControl1_Deselecting(sender As Object, e As GrapeCity.Win.Containers.TabControlCancelEventArgs) Handles GcTabControl1.Deselecting
        ' Runs before the tab actually changes, so the unsaved edits still belong to the tab being
        ' left.
        If mod_flg = True Then
            Dim r As DialogResult
            r = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", _
            MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)

            If r = DialogResult.Yes Then
                If GcTabControl1.SelectedIndex = 0 Then
                    ue_update()
                Else
                    ue_update2()
                End If
                ' The current tab stays selected while the edits remain unsaved.
                If mod_flg = True Then
                    ' Cancelling keeps the current tab, so the user can correct whatever made the
                    ' save stop.
                    e.Cancel = True
                End If
            Else
                ' Answering No clears the flag. The switch then goes ahead, and the reload in
                ' SelectedIndexChanged drops the edits.
                mod_flg = False
            End If
        End If
    End Sub

    Private Sub GcTabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GcTabControl1.SelectedIndexChanged
        ' Each switch reloads the newly selected tab from the database and replaces whatever its
        ' grid held.
        If GcTabControl1.SelectedIndex = 0 Then
            Call ue_query()
        Else
            Call ue_query2()
        End If
    End Sub

    ''' <summary>
    ''' 終了ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' 行削除ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_detail_delete.Click
        ' Add, delete and save buttons each pick the first or second set of routines by the
        ' selected tab index.
        If GcTabControl1.SelectedIndex = 0 Then
            Call ue_detail_delete()
        Else
            Call ue_detail_delete2()
        End If
    End Sub
    ''' <summary>
    ''' 保存ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        If GcTabControl1.SelectedIndex = 0 Then
            Call ue_update()
        Else
            Call ue_update2()
        End If
    End Sub
    ''' <summary>
    ''' 行追加ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_detail_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_detail_add.Click
        If GcTabControl1.SelectedIndex = 0 Then
            Call ue_detail_add()
        Else
            Call ue_detail_add2()
        End If
    End Sub
    ''' <summary>
    ''' 印刷ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        ' Printing captures the whole form, whichever tab is showing.
        Call ue_print()
    End Sub

    ''' <summary>
    ''' 現在表示されている画面のイメージを取得する
    ''' </summary>
    Private Sub CaptureScreen()
        ' The form's Graphics is used only to create a bitmap compatible with the display. It is
        ' disposed straight after.
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then
            memoryImage.Dispose()
        End If
        ' The bitmap has the form's outer size, frame included, because the screen is copied from
        ' the form's outer location.
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        myGraphics.Dispose()
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        ' Copies the screen pixels where the form sits, so any window covering the form would also
        ' appear in the image.
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        ' The whole capture is drawn at the page's top-left corner as one page, and nothing is
        ' scaled to fit.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    Private Sub ue_print()
        Dim objPrintDia As New PrintDialog() '印刷サブプロを生成
        objPrintDia.UseEXDialog = True 'EXダイアログ使用
        Try
            objPrintDia.Document = printDocument1
            ' The capture is taken before the print dialog opens, so the dialog itself is not in
            ' the image.
            CaptureScreen()
            If objPrintDia.ShowDialog() = DialogResult.OK Then
                '印刷実行
                printDocument1.Print()
            End If
        Finally
            'オブジェクトの破棄
            objPrintDia.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' 行追加
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_detail_add()
        ' The new row goes after the last row. The view scrolls to it and column 0 becomes active
        ' for typing the name.
        Dim row As Integer
        '最終行
        row = fps_list.RowCount
        '行追加
        fps_list.AddRows(row, 1)
        '追加された行まで移動
        fp_list.SetViewportTopRow(0, row)
        '追加行にアクティブ
        fps_list.ActiveRowIndex = row
        fps_list.SetActiveCell(row, 0)
        fp_list.Select()
    End Sub
    ''' <summary>
    ''' 行削除
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_detail_delete()
        ' Removes the active row after confirmation. The database row is deleted only when the row
        ' carries a stored name in column 1.
        Dim i As Integer
        Dim r As DialogResult
        Dim h As String
        Dim w(1) As String
        Dim v(1) As String
        Dim code As String

        '行数チェック
        If fps_list.RowCount = 0 Then
            Exit Sub
        End If
        '選択行取得
        i = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(i, 1)
        ' Highlights the four columns of the row about to go, so the confirmation refers to what
        ' the user sees.
        fps_list.AddSelection(i, 0, 1, 4)
        '更新確認メッセージ 
        r = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If r = DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If
        ' Column 1 holds the name as it was loaded or last saved. A row typed in but never saved
        ' has nothing here.
        code = Nothing
        If Not IsNothing(fps_list.Cells(i, 1).Value) Then
            code = fps_list.Cells(i, 1).Value.ToString
        End If
        ' In VB, comparing a String with Nothing also matches an empty string, so both empty cases
        ' count as unsaved and skip the SQL.
        If code <> Nothing Then
            'パラメータクリア
            w(0) = "" : w(1) = "" : v(0) = "" : v(1) = ""
            '削除SQL文作成
            h = " Delete From m_cust_bunrui Where cust_bunrui = ? and company_cd = ?"
            'プレースホルダーに値設定
            w(0) = "@cd" : v(0) = code
            ' The company code scopes the delete, so only this company's classification with that
            ' name is removed.
            w(1) = "@com" : v(1) = ClsGloval.gs_company
            '削除SQLを実行
            If ParmExecute(h, w, v, True) = False Then
                Exit Sub
            End If
        End If
        ' Runs only when the delete succeeded or was not needed. If the SQL fails, the row stays
        ' in the grid.
        fps_list.RemoveRows(i, 1)
        fps_list.ClearSelection()
        ' Deleting does not touch mod_flg, because the database change has already been made.
        cmnModule.sWaitTime(1000, "削除しました")
    End Sub
    ''' <summary>
    ''' 保存前チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ue_preupdate() As Boolean

        ' Validates the first grid before saving. It returns False, and leaves the offending row
        ' active, at the first problem it finds.
        Dim i As Integer
        Dim j As String

        ' Loading always adds a blank row, so a count of zero means every row has been deleted.
        If fps_list.RowCount = 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        i = 0
        Do While i < fps_list.RowCount
            Dim kubun As String
            Dim name As String
            Dim seachcd As String
            seachcd = ""
            If Not IsNothing(fps_list.Cells(i, 0).Value) Then
                name = cmnModule.BlankCheckValue(fps_list.Cells(i, 0).Value, cmnModule.TypeS.Str).ToString
            Else
                name = Nothing
            End If
            If Not IsNothing(fps_list.Cells(i, 1).Value) Then
                kubun = fps_list.Cells(i, 1).Value.ToString
            Else
                kubun = Nothing
            End If
            seachcd = cmnModule.BlankCheckValue(fps_list.Cells(i, 3).Value, cmnModule.TypeS.Str).ToString
            ' A row with no stored key, no name and no search code is an unused blank row. It is
            ' dropped rather than reported.
            If kubun = Nothing AndAlso (name = Nothing Or name = "") AndAlso seachcd = "" Then
                ' After RemoveRows the following rows shift up by one. Decrementing i makes the
                ' increment below land on the same index, so the row that moved in is checked too.
                ' With rows 0 to 2 and row 1 blank, the former row 2 is checked as row 1.
                fps_list.RemoveRows(i, 1)
                i = i - 1
            Else
                ' A row with a key or a search code but no name cannot be saved. The message gives
                ' the row number counted from one.
                If name = Nothing Or name = "" Then
                    j = (i + 1).ToString
                    MessageBox.Show(j & "行目のお客様分類が入力されていません。" & vbCrLf & "お客様分類を入力するか行を削除して下さい。", "確認")
                    fp_list.Select()
                    fps_list.SetActiveCell(i, 0) 'New 2017/12/26
                    Return False
                End If
                ' Mode 1 shows the row number and leaves the cell as typed, so the user decides
                ' which duplicate to change.
                If Not DoubleChack(i, 1) Then
                    fp_list.Select()
                    fps_list.ActiveRowIndex = i
                    fps_list.SetActiveCell(i, 0)
                    Return False
                End If
            End If
            i = i + 1
        Loop
        ' Reached also when every row was blank and removed, in which case the update loop has
        ' nothing to write.
        Return True
    End Function
    ''' <summary>
    ''' データ取得処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_query()
        ' Loads this company's classifications into the first grid, sorted by search code and then
        ' by name, and appends one blank entry row.
        Dim ds As New DataSet
        Dim h As String
        Dim j As Integer
        'SQL文作成
        h = " Select cust_bunrui, searchcd From m_cust_bunrui "
        ' Single quotes in the company code are doubled so the value stays inside its SQL string
        ' literal.
        h &= "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order by searchcd, cust_bunrui "

        ' If the select fails, the method returns before the grid is cleared, so the previous rows
        ' stay on screen.
        If MySqlSelect(h, ds, True) = False Then  'New 2017/01/03
            Exit Sub
        End If
        '再表示
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Setting the row count to zero discards every row, including any unsaved edits.
        fps_list.RowCount = 0
        j = 0
        If ds.Tables(0).Rows.Count > 0 Then
            fp_list.ResumeLayout(False)
            '再表示
            For Each r As DataRow In ds.Tables(0).Rows
                ' Column 0 (shown) and column 1 (hidden key) get the same name. A later rename
                ' changes only column 0, so the update can still find the old row.
                fps_list.AddRows(j, 1)
                fps_list.Cells(j, 0).Value = cmnModule.BlankCheckValue(r.Item("cust_bunrui"), cmnModule.TypeS.Str)
                fps_list.Cells(j, 1).Value = cmnModule.BlankCheckValue(r.Item("cust_bunrui"), cmnModule.TypeS.Str)
                ' A flag of 0 marks the row unchanged, so saving skips it until the user edits one
                ' of its cells.
                fps_list.Cells(j, 2).Value = 0
                fps_list.Cells(j, 3).Value = cmnModule.BlankCheckValue(r.Item("searchcd"), cmnModule.TypeS.Str)
                j = j + 1
            Next
            fp_list.ResumeLayout(True)
        End If
        ' Runs even when no rows came back, so the grid always offers an empty row for the next
        ' entry.
        fps_list.AddRows(j, 1)
        fps_list.ActiveRowIndex = j
        fps_list.SetActiveCell(j, 0)
        fp_list.Select()
    End Sub
    ''' <summary>
    ''' 更新処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_update()
        ' Writes each row of the first grid. A row with no stored key is inserted. A row with a
        ' key and change flag 1 is updated, matched by its old name.
        Dim i As Integer = 0
        Dim h As String
        Dim w(4) As String
        Dim v(4) As String
        ' If validation fails, nothing is written and mod_flg keeps its value.
        If ue_preupdate() = False Then
            Exit Sub
        End If
        Do While i < fps_list.RowCount
            Dim kubun As String
            Dim name As String
            Dim seachcd As String
            seachcd = ""
            name = cmnModule.BlankCheckValue(fps_list.Cells(i, 0).Value, cmnModule.TypeS.Str).ToString
            If Not IsNothing(fps_list.Cells(i, 1).Value) Then
                kubun = fps_list.Cells(i, 1).Value.ToString
            Else
                kubun = Nothing
            End If
            seachcd = cmnModule.BlankCheckValue(fps_list.Cells(i, 3).Value, cmnModule.TypeS.Str).ToString
            ' The same two arrays are reused for every row, so they are blanked first to keep
            ' values from the previous row.
            w(0) = "" : w(1) = "" : w(2) = "" : w(3) = "" : w(4) = ""
            v(0) = "" : v(1) = "" : v(2) = "" : v(3) = "" : v(4) = ""
            'Insert
            If kubun = Nothing Then
                ' Five placeholders match the five name and value pairs by position. The name
                ' (@...) entries label them for ParmExecute.
                h = " Insert Into m_cust_bunrui( cust_bunrui, "
                h &= "toroku_dt,"
                h &= "koshin_dt,"
                h &= "company_cd, searchcd )"
                h &= "values( ?, ?, ?, ?, ? )"
                w(0) = "@cust_bunrui" : v(0) = name
                w(1) = "@toroku_dt" : v(1) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                w(2) = "@koshin_dt" : v(2) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                w(3) = "@company_cd" : v(3) = ClsGloval.gs_company
                w(4) = "@searchcd" : v(4) = seachcd
                '登録SQLを実行
                If ParmExecute(h, w, v, True) = False Then
                    Exit Sub
                End If
                ' Recording the saved name as the key turns the row into an existing row, so the
                ' next save updates it instead of inserting it again.
                fps_list.Cells(i, 1).Value = name
            Else
                ' Existing rows the user has not changed since loading or the last save are
                ' skipped.
                If fps_list.Cells(i, 2).Value = 1 Then
                    'update
                    h = " Update m_cust_bunrui Set "
                    h &= " cust_bunrui = ?, "
                    h &= " koshin_dt = ? , searchcd = ? "
                    ' The WHERE clause uses the old name from column 1, so renaming a
                    ' classification updates the existing row rather than adding a new one.
                    h &= " Where cust_bunrui = ? and company_cd = ?"
                    w(0) = "@cust_bunrui" : v(0) = name
                    w(1) = "@koshin_dt" : v(1) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    w(2) = "@searchcd" : v(2) = seachcd
                    ' kubun is the name before this edit. name, in v(0), is the new value being
                    ' written.
                    w(3) = "@cust_bunrui" : v(3) = kubun
                    w(4) = "@company_cd" : v(4) = ClsGloval.gs_company
                    '更新SQLを実行
                    If ParmExecute(h, w, v, True) = False Then
                        Exit Sub
                    End If
                    fps_list.Cells(i, 1).Value = name
                End If
            End If
            ' A failed SQL call leaves the loop before this line. Rows already written stay
            ' written, and the failed row and the rows after it keep their flags for the next
            ' attempt.
            fps_list.Cells(i, 2).Value = 0
            i = i + 1
        Loop
        cmnModule.sWaitTime(1000, "保存しました")
        ' Reached only when every row was written. This is what lets the close or tab-switch
        ' prompt end.
        mod_flg = False
    End Sub
    ''' <summary>
    ''' キーオフ
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnterKeyOff()
        ' Unmapping Enter from the grid's own action leaves fp_list_KeyDown as the only thing that
        ' moves the active cell on Enter.
        Dim map As InputMap
        map = New InputMap
        map = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        map.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub
    ''' <summary>
    ''' クリック時に行アクティブ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Clicks on row or column headers do not change the active row.
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row
    End Sub
    ''' <summary>
    ''' セル内容変更イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        ' Only the name column is checked for duplicates while editing. A duplicate there is
        ' reported and the cell is cleared.
        Select Case e.Column
            Case 0
                Call DoubleChack(e.Row, 0)
            Case Else
        End Select
        ' The flag is set even when the duplicate check has just cleared the cell, so the row
        ' still counts as changed.
        fps_list.Cells(e.Row, 2).Value = 1
        mod_flg = True
    End Sub
    ''' <summary>
    ''' キーダウンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        ' Makes Enter move through the editable cells like Tab: name, then search code, then the
        ' next row's name.
        Dim int_row As Integer
        Dim int_col As Integer
        Dim key As Keys

        'EnterキーをTabキーにする
        key = e.KeyData
        Select Case key
            Case Keys.Enter
                fp_list.EditMode = False
                int_row = fps_list.ActiveRowIndex
                int_col = fps_list.ActiveColumnIndex
                ' On the last cell of the last row, a new row is added first, so Enter keeps
                ' producing rows. With 5 rows, Enter at (4, 3) adds row 5 and moves to (5, 0).
                If int_row = fps_list.RowCount - 1 And int_col = column_maxNo Then
                    Call ue_detail_add()
                    int_row += 1
                    int_col = 0
                ElseIf int_col = column_maxNo Then
                    int_row += 1
                    int_col = 0
                ElseIf int_col = 0 Then
                    ' From the name column, Enter jumps straight to the search code, passing over
                    ' hidden columns 1 and 2.
                    int_col = 3
                Else
                    int_col += 1
                End If
                ' Leaving the cell ends editing, set just above, before the new cell becomes
                ' active.
                fps_list.SetActiveCell(int_row, int_col)
                ' 移動する先のセルがロックされている可能性を考慮する
                If fps_list.Cells(int_row, int_col).Locked = True Then
                    ' Calls itself with the same key, which reads the new active cell and moves on
                    ' again. Locked cells are passed one at a time until an unlocked one is
                    ' reached.
                    fp_list_KeyDown(sender, e)
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' セル編集モード終了時に発生
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        ' Detaches the handler added in EditModeOn so that handlers do not pile up on the editing
        ' control.
        RemoveHandler Me.fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub
    ''' <summary>
    ''' ①セル編集できる状態（編集モード）になった時に発生
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        ' While a cell is being edited, keys go to the editing control, not the grid. Attaching
        ' the grid's KeyDown here lets Enter move on during editing too.
        AddHandler Me.fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        With fp_list.ActiveSheet
            ' The name column opens with hiragana input. The search code column opens with the
            ' input method off, for direct typing.
            Select Case .ActiveColumnIndex
                Case 0
                    fp_list.EditingControl.ImeMode = ImeMode.Hiragana
                Case 3
                    fp_list.EditingControl.ImeMode = ImeMode.Off
            End Select
        End With
    End Sub
    ''' <summary>
    ''' 重複チェック
    ''' </summary>
    ''' <param name="row">行</param>
    ''' <param name="mode">0:更新時、1:保存前</param>
    ''' <returns>True:重複データなし False:重複データあり</returns>
    ''' <remarks></remarks>
    Private Function DoubleChack(row As Integer, mode As Integer) As Boolean
        ' Compares the row's name with every other row's name, ignoring case, so "abc" and "ABC"
        ' count as the same classification.
        Dim i As Integer
        Dim code As String
        Dim s As String
        code = ""
        ' Only column 0, the visible name, is compared. The hidden stored names play no part.
        If Not IsNothing(fps_list.Cells(row, 0).Value) Then
            code = fps_list.Cells(row, 0).Value.ToString : End If
        ' A row with no name has nothing to conflict with, so it passes.
        If code = Nothing Then
            Return True
        End If
        For i = 0 To fps_list.RowCount - 1
            ' The row is not compared with itself, and rows with empty names are left out.
            If Not i = row Then
                s = ""
                If Not IsNothing(fps_list.Cells(i, 0).Value) Then
                    s = fps_list.Cells(i, 0).Value.ToString : End If
                If s <> Nothing Then
                    If code.ToLower = s.ToLower Then
                        ' Mode 1 (before saving) reports the one-based row number. Mode 0 (while
                        ' editing) reports without a row number and clears the entry just made.
                        If mode = 1 Then
                            MessageBox.Show((row + 1).ToString & "行目のお客様分類1は既に使用されています。")
                        Else
                            MessageBox.Show("入力されたお客様分類1は既に使用されています。")
                            fps_list.Cells(row, 0).ResetValue()
                        End If
                        ' Returns at the first match found, so only one message appears even with
                        ' several duplicates.
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function

#Region "お客様分類２"
    ''' <summary>
    ''' 行追加(2)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_detail_add2()
        ' Same as ue_detail_add, for the second grid.
        Dim row As Integer
        '最終行
        row = fps_list2.RowCount
        '行追加
        fps_list2.AddRows(row, 1)
        '追加された行まで移動
        fp_list2.SetViewportTopRow(0, row)
        '追加行にアクティブ
        fps_list2.ActiveRowIndex = row
        fps_list2.SetActiveCell(row, 0)
        fp_list2.Select()
    End Sub
    ''' <summary>
    ''' 行削除(2)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_detail_delete2()
        ' Same as ue_detail_delete, but deletes from m_cust_bunrui2 by its cust_bunrui2 column.
        Dim i As Integer
        Dim r As DialogResult
        Dim h As String
        Dim w(1) As String
        Dim v(1) As String
        Dim code As String

        '行数チェック
        If fps_list2.RowCount = 0 Then
            Exit Sub
        End If
        '選択行取得
        i = fps_list2.ActiveRowIndex
        fps_list2.SetActiveCell(i, 1)
        fps_list2.AddSelection(i, 0, 1, 4)
        '更新確認メッセージ 
        r = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If r = DialogResult.No Then
            fps_list2.ClearSelection()
            Exit Sub
        End If
        code = Nothing
        If Not IsNothing(fps_list2.Cells(i, 1).Value) Then
            code = fps_list2.Cells(i, 1).Value.ToString
        End If
        ' Rows never saved have no stored name. They are only removed from the grid.
        If code <> Nothing Then
            'パラメータクリア
            w(0) = "" : w(1) = "" : v(0) = "" : v(1) = ""
            '削除SQL文作成
            h = " Delete From m_cust_bunrui2 Where cust_bunrui2 = ? and company_cd = ?"
            'プレースホルダーに値設定
            w(0) = "@cd" : v(0) = code
            w(1) = "@com" : v(1) = ClsGloval.gs_company
            '削除SQLを実行
            If ParmExecute(h, w, v, True) = False Then
                Exit Sub
            End If
        End If
        ' Runs only when the delete succeeded or was not needed.
        fps_list2.RemoveRows(i, 1)
        fps_list2.ClearSelection()
        cmnModule.sWaitTime(1000, "削除しました")
    End Sub
    ''' <summary>
    ''' 保存前チェック(2)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ue_preupdate2() As Boolean

        ' Same checks as ue_preupdate, applied to the second grid with DoubleChack2.
        Dim i As Integer
        Dim j As String

        If fps_list2.RowCount = 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        i = 0
        Do While i < fps_list2.RowCount
            Dim kubun As String
            Dim name As String
            Dim seachcd As String
            seachcd = ""
            If Not IsNothing(fps_list2.Cells(i, 0).Value) Then
                name = cmnModule.BlankCheckValue(fps_list2.Cells(i, 0).Value, cmnModule.TypeS.Str).ToString
            Else
                name = Nothing
            End If
            If Not IsNothing(fps_list2.Cells(i, 1).Value) Then
                kubun = fps_list2.Cells(i, 1).Value.ToString
            Else
                kubun = Nothing
            End If
            seachcd = cmnModule.BlankCheckValue(fps_list2.Cells(i, 3).Value, cmnModule.TypeS.Str).ToString
            ' Drops entirely blank rows. Decrementing i re-checks the row that shifts up.
            If kubun = Nothing AndAlso (name = Nothing Or name = "") AndAlso seachcd = "" Then
                fps_list2.RemoveRows(i, 1)
                i = i - 1
            Else
                If name = Nothing Or name = "" Then
                    j = (i + 1).ToString
                    MessageBox.Show(j & "行目のお客様分類2が入力されていません。" & vbCrLf & "お客様分類2を入力するか行を削除して下さい。", "確認")
                    fp_list2.Select()
                    fps_list2.SetActiveCell(i, 0)
                    Return False
                End If
                ' Mode 1 reports the duplicate's row number and leaves the typed value in place.
                If Not DoubleChack2(i, 1) Then
                    fp_list2.Select()
                    fps_list2.ActiveRowIndex = i
                    fps_list2.SetActiveCell(i, 0)
                    Return False
                End If
            End If
            i = i + 1
        Loop
        Return True
    End Function
    ''' <summary>
    ''' データ取得処理(2)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_query2()
        ' Same as ue_query, loading m_cust_bunrui2 into the second grid.
        Dim ds As New DataSet
        Dim h As String
        Dim j As Integer
        'SQL文作成
        h = " Select cust_bunrui2, searchcd From m_cust_bunrui2 "
        ' Quotes in the company code are doubled, as in ue_query.
        h &= "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order by searchcd, cust_bunrui2 "

        If MySqlSelect(h, ds, True) = False Then  'New 2017/01/03
            Exit Sub
        End If
        '再表示
        fps_list2.ActiveRowIndex = 0
        fps_list2.ActiveColumnIndex = 0
        fps_list2.RowCount = 0
        j = 0
        ' The sort puts rows with the same search code together, ordered by name.
        If ds.Tables(0).Rows.Count > 0 Then
            fp_list2.ResumeLayout(False)
            '再表示
            For Each r As DataRow In ds.Tables(0).Rows
                fps_list2.AddRows(j, 1)
                fps_list2.Cells(j, 0).Value = cmnModule.BlankCheckValue(r.Item("cust_bunrui2"), cmnModule.TypeS.Str)
                fps_list2.Cells(j, 1).Value = cmnModule.BlankCheckValue(r.Item("cust_bunrui2"), cmnModule.TypeS.Str)
                fps_list2.Cells(j, 2).Value = 0
                fps_list2.Cells(j, 3).Value = cmnModule.BlankCheckValue(r.Item("searchcd"), cmnModule.TypeS.Str)
                j = j + 1
            Next
            fp_list2.ResumeLayout(True)
        End If
        ' Always appends one blank entry row, even when no rows were loaded.
        fps_list2.AddRows(j, 1)
        fps_list2.ActiveRowIndex = j
        fps_list2.SetActiveCell(j, 0)
        fp_list2.Select()
    End Sub
    ''' <summary>
    ''' 更新処理(2)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_update2()
        ' Same insert and update rules as ue_update, against m_cust_bunrui2.
        Dim i As Integer = 0
        Dim h As String
        Dim w(4) As String
        Dim v(4) As String
        If ue_preupdate2() = False Then
            Exit Sub
        End If
        Do While i < fps_list2.RowCount
            Dim kubun As String
            Dim name As String
            Dim seachcd As String
            seachcd = ""
            name = cmnModule.BlankCheckValue(fps_list2.Cells(i, 0).Value, cmnModule.TypeS.Str).ToString
            If Not IsNothing(fps_list2.Cells(i, 1).Value) Then
                kubun = fps_list2.Cells(i, 1).Value.ToString
            Else
                kubun = Nothing
            End If
            seachcd = cmnModule.BlankCheckValue(fps_list2.Cells(i, 3).Value, cmnModule.TypeS.Str).ToString
            ' Both arrays are cleared per row so no value from the previous row is carried over.
            w(0) = "" : w(1) = "" : w(2) = "" : w(3) = "" : w(4) = ""
            v(0) = "" : v(1) = "" : v(2) = "" : v(3) = "" : v(4) = ""
            'Insert
            If kubun = Nothing Then
                ' Rows with no stored name are new and are inserted with both timestamps set to
                ' now.
                h = " Insert Into m_cust_bunrui2( cust_bunrui2, "
                h &= "toroku_dt,"
                h &= "koshin_dt,"
                h &= "company_cd, searchcd )"
                h &= "values( ?, ?, ?, ?, ? )"
                w(0) = "@cust_bunrui2" : v(0) = name
                w(1) = "@toroku_dt" : v(1) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                w(2) = "@koshin_dt" : v(2) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                w(3) = "@company_cd" : v(3) = ClsGloval.gs_company
                w(4) = "@searchcd" : v(4) = seachcd
                '登録SQLを実行
                If ParmExecute(h, w, v, True) = False Then
                    Exit Sub
                End If
                ' Storing the name as the key makes later saves update this row.
                fps_list2.Cells(i, 1).Value = name
            Else
                ' Only rows flagged as changed are updated.
                If fps_list2.Cells(i, 2).Value = 1 Then
                    'update
                    h = " Update m_cust_bunrui2 Set "
                    h &= " cust_bunrui2 = ?, "
                    h &= " koshin_dt = ? , searchcd = ? "
                    h &= " Where cust_bunrui2 = ? and company_cd = ?"
                    w(0) = "@cust_bunrui2" : v(0) = name
                    w(1) = "@koshin_dt" : v(1) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    w(2) = "@searchcd" : v(2) = seachcd
                    w(3) = "@cust_bunrui2" : v(3) = kubun
                    w(4) = "@company_cd" : v(4) = ClsGloval.gs_company
                    '更新SQLを実行
                    If ParmExecute(h, w, v, True) = False Then
                        Exit Sub
                    End If
                    ' The new name becomes the key that later updates will match.
                    fps_list2.Cells(i, 1).Value = name
                End If
            End If
            ' Written after the insert or update succeeds, so failed rows keep their change flag.
            fps_list2.Cells(i, 2).Value = 0
            i = i + 1
        Loop
        cmnModule.sWaitTime(1000, "保存しました")
        ' Clears the flag shared by both tabs once every row of the second grid has been written.
        mod_flg = False
    End Sub
    ''' <summary>
    ''' キーオフ(2)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnterKeyOff2()
        ' Same as EnterKeyOff, for the second grid.
        Dim map As InputMap
        map = New InputMap
        map = fp_list2.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        map.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub
    ''' <summary>
    ''' クリック時に行アクティブ(2)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list2_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick
        ' Header clicks do not change the active row.
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        fps_list2.ActiveRowIndex = e.Row
    End Sub
    ''' <summary>
    ''' セル内容変更イベント(2)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list2_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list2.Change
        ' Only name edits are checked for duplicates while editing.
        Select Case e.Column
            Case 0
                Call DoubleChack2(e.Row, 0)
            Case Else
        End Select
        ' Marks the row for the next save and sets the form-wide unsaved flag.
        fps_list2.Cells(e.Row, 2).Value = 1
        mod_flg = True
    End Sub
    ''' <summary>
    ''' キーダウンイベント(2)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list2.KeyDown
        ' Same Enter navigation as fp_list_KeyDown, for the second grid, adding rows through
        ' ue_detail_add2.
        Dim int_row As Integer
        Dim int_col As Integer
        Dim key As Keys

        'EnterキーをTabキーにする
        key = e.KeyData
        Select Case key
            Case Keys.Enter
                fp_list2.EditMode = False
                int_row = fps_list2.ActiveRowIndex
                int_col = fps_list2.ActiveColumnIndex
                ' On the last row's last column, a new row is added before moving.
                If int_row = fps_list2.RowCount - 1 And int_col = column_maxNo Then
                    Call ue_detail_add2()
                    int_row += 1
                    int_col = 0
                ElseIf int_col = column_maxNo Then
                    int_row += 1
                    int_col = 0
                ElseIf int_col = 0 Then
                    ' Jumps from the name column to the search code, past hidden columns 1 and 2.
                    int_col = 3
                Else
                    int_col += 1
                End If
                fps_list2.SetActiveCell(int_row, int_col)
                ' 移動する先のセルがロックされている可能性を考慮する
                If fps_list2.Cells(int_row, int_col).Locked = True Then
                    ' Repeats the move while the target cell is locked.
                    fp_list2_KeyDown(sender, e)
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' セル編集モード終了時に発生(2)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list2_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOff
        ' Pairs with the AddHandler in fp_list2_EditModeOn.
        RemoveHandler Me.fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown
    End Sub
    ''' <summary>
    ''' ①セル編集できる状態（編集モード）になった時に発生(2)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list2_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOn
        ' Routes Enter pressed during editing to the navigation handler.
        AddHandler Me.fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown
        With fp_list2.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 0
                    fp_list2.EditingControl.ImeMode = ImeMode.Hiragana
                Case 3
                    fp_list2.EditingControl.ImeMode = ImeMode.Off
            End Select
        End With
    End Sub
    ''' <summary>
    ''' 重複チェック(2)
    ''' </summary>
    ''' <param name="row">行</param>
    ''' <param name="mode">0:更新時、1:保存前</param>
    ''' <returns>True:重複データなし False:重複データあり</returns>
    ''' <remarks></remarks>
    Private Function DoubleChack2(row As Integer, mode As Integer) As Boolean
        ' Same case-insensitive duplicate check as DoubleChack, over the second grid's names.
        Dim i As Integer
        Dim code As String
        Dim s As String
        code = ""
        If Not IsNothing(fps_list2.Cells(row, 0).Value) Then
            code = fps_list2.Cells(row, 0).Value.ToString : End If
        If code = Nothing Then
            Return True
        End If
        For i = 0 To fps_list2.RowCount - 1
            If Not i = row Then
                s = ""
                If Not IsNothing(fps_list2.Cells(i, 0).Value) Then
                    s = fps_list2.Cells(i, 0).Value.ToString : End If
                If s <> Nothing Then
                    ' Both sides are lowercased, so names differing only in letter case clash.
                    If code.ToLower = s.ToLower Then
                        If mode = 1 Then
                            MessageBox.Show((row + 1).ToString & "行目のお客様分類2は既に使用されています。")
                        Else
                            MessageBox.Show("入力されたお客様分類2は既に使用されています。")
                            ' Mode 0 clears the duplicate name the user just entered.
                            fps_list2.Cells(row, 0).ResetValue()
                        End If
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Gives the host the global value object, whose gs_company scopes every query, insert, update
    ''' and delete in this form.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Accepts the global value object from the host.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ClsGloval = CType(val, cls.Cls_GlovalValiable)
        Catch
            ' If the value is not a Cls_GlovalValiable, the cast throws and this message appears,
            ' and ClsGloval keeps its previous value.
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub
End Class
