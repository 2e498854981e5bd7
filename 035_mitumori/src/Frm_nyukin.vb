' Maintains the Nyukin table rows of the current company (ClsGloval.gs_company) in a spread grid,
' one row per code with a name, a default checkbox and five bank fields. ue_query loads the rows
' and appends an empty one. Edits set a per-row change flag in hidden column 9, while hidden
' column 8 keeps the code as stored, so ue_update can tell new rows (INSERT) from changed ones
' (UPDATE). Saving runs ue_preupdate and CheckSyokiFlg first and writes nothing if either fails;
' closing the form, Ctrl+S and the save button all go through ue_update. Enter moves through
' visible, unlocked cells and adds a row past the last one, while deletes go to the database as
' soon as they are confirmed.
Imports cmn

Public Class Frm_nyukin
    Implements cls.If_plugin
    '------------------------------------------------------------------------------------------------------
    '共通言語用に変更する場合
    '１：(If_plugin.vb)ファイルをプロジェクトに加える
    '２：GetValue と SetValue を独自の定数と置き換える 
    '------------------------------------------------------------------------------------------------------
    Private column_maxNo As Integer = 2                                 ' 項目の数
    ''' <summary>
    ''' Selection colors filled in by GetSelectionColor during Load and then applied to the grid's
    ''' selected cells.
    ''' </summary>
    Private gs_selectforecolor As New System.Drawing.Color
    Private gs_selectbackcolor As New System.Drawing.Color
    ''' <summary>
    ''' Set by every cell change and cleared only at the end of a fully successful save; FormClosing
    ''' uses it to decide whether to offer saving.
    ''' </summary>
    Private mod_flg As Boolean = False

    ''' <summary>
    ''' Chooses which grid columns are shown and how far Enter moves along a row; Load sets it to
    ''' True just before it is read.
    ''' </summary>
    Private DmfFlg As Boolean = False

#Region "終了確認"
    ''' <summary>
    ''' Choosing Yes saves through ue_update and keeps the form open if the save fails, either at a
    ''' validation message or at a database error; choosing No closes without saving.
    ''' </summary>
    Private Sub Frm_nyukin_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg = True Then
            Dim dr As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", _
             MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)

            '何が選択されたか調べる 
            If dr = DialogResult.Yes Then
                'データのアップデート処理
                If ue_update() = False Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
#End Region

#Region "保存ショートカットキー"
    Private Sub Frm_nyukin_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S saves; focus is moved to the save button first, as a button click would do,
        ' before ue_update reads the sheet.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            '保存ボタン
            cb_update.Focus()
            'データのアップデート処理
            If ue_update() = False Then
                Exit Sub
            End If
        End If
    End Sub
#End Region

#Region "ロード文"
    Private Sub Frm_nyukin_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '-------------------------------------------
        '   グローバル変数のnullチェックを行うなら 
        '-------------------------------------------
        If ClsGloval.gs_zoom = True Then
            ' Whether GcResize1 may rescale the form follows the shared zoom setting.
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If
        '-------------------------------------------
        '   グローバル変数のnullチェックを行うなら
        '-------------------------------------------
        '' フォームの最大化
        Me.WindowState = FormWindowState.Maximized

        DmfFlg = True

        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' SelectionColors makes the grid paint selected cells with the two colors read above
        ' instead of its default style.
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'Enterkeyを使用不可
        Call EnterKeyOff()

        '項目表示切替
        If DmfFlg = True Then
            ' In this layout column 2 (default flag) and columns 8 and 9 (stored code and change
            ' flag) are hidden, and column_maxNo = 7 makes Enter wrap to the next row after the
            ' account name column.
            Me.fps_list.Columns(2).Visible = False
            Me.fps_list.Columns(8).Visible = False
            Me.fps_list.Columns(9).Visible = False
            column_maxNo = 7
        Else
            ' The other layout shows only columns 0 to 2, so column_maxNo = 2 wraps Enter after
            ' the default flag column.
            Me.fps_list.Columns(3).Visible = False
            Me.fps_list.Columns(4).Visible = False
            Me.fps_list.Columns(5).Visible = False
            Me.fps_list.Columns(6).Visible = False
            Me.fps_list.Columns(7).Visible = False
            Me.fps_list.Columns(8).Visible = False
            Me.fps_list.Columns(9).Visible = False
            column_maxNo = 2
        End If


        '' 初期表示
        ue_query()

    End Sub
#End Region

#Region "データ遷移用"
    '-----------------------------------------------------------------------------------------------
    '   変更する時は（環境によりGetValueのパラメータ変更、SetValueの内容を変更）
    '-----------------------------------------------------------------------------------------------
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue        'データ渡し用
        Get
            ' The host reads the shared ClsGloval object through this property; SetValue replaces
            ' that module-wide instance, which this form reads for company, zoom and default code.
            Return Global.mitumori.ClsGloval    '書き換えーー
        End Get
    End Property

    ''' <summary>
    ''' Whatever the host passes becomes the shared ClsGloval that every later query, insert and
    ''' delete takes its company code from.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue   'データ受け取り用
        Global.mitumori.ClsGloval = val
    End Sub
    '-----------------------------------------------------------------------------------------------
    '   ↑変更する時はここまで↑
    '-----------------------------------------------------------------------------------------------
#End Region

#Region "行追加処理"
    '-----------------------------------------------------------------------------------------------
    '   行追加処理
    '-----------------------------------------------------------------------------------------------
    Private Sub ue_detail_add()
        ' The new row is appended after the last one and scrolled to the top of the viewport; it
        ' has no stored code in column 8, so ue_update inserts it once it is filled in.
        Dim rowCnt As Integer = Me.fps_list.RowCount

        '行追加
        Me.fps_list.AddRows(rowCnt, 1)

        'add row to view
        fp_list.SetViewportTopRow(0, rowCnt)

        ' The code cell of the new row becomes active so typing starts in column 0.
        fps_list.ActiveRowIndex = rowCnt
        fps_list.SetActiveCell(rowCnt, 0)

        Me.fp_list.Select()
    End Sub
#End Region

#Region "行削除処理"
    '-----------------------------------------------------------------------------------------------
    '   行削除処理
    '-----------------------------------------------------------------------------------------------
    Private Sub ue_detail_delete()
        Dim SQL As String
        ' With an empty grid there is nothing to delete and no message is shown.
        If Me.fps_list.RowCount <= 0 Then
            Exit Sub
        End If
        ' Deletion acts on the active row; columns 0 to 7 of it are selected so the user sees
        ' which row the confirmation refers to.
        Dim row As Integer = Me.fps_list.ActiveRowIndex

        fps_list.SetActiveCell(row, 8)
        fps_list.AddSelection(row, 0, 1, 8) '反転表示

        Dim dr As DialogResult

        Dim te_cd As String = Nothing

        ' The stored code in column 8, not the editable code in column 0, identifies the database
        ' row; it is Nothing for a row that was never saved.
        If IsNothing(Me.fps_list.Cells(row, 8).Value) = False Then
            te_cd = Me.fps_list.Cells(row, 8).Value.ToString()
        End If

        ' Codes 001 to 004 can never be deleted; the check runs before the confirmation, so no
        ' prompt appears for them.
        If te_cd = "001" Or te_cd = "002" Or te_cd = "003" Or te_cd = "004" Then
            MessageBox.Show("選択されている行は削除できません。", "確認")
            Exit Sub
        End If

        dr = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If dr = DialogResult.No Then
            Me.fps_list.ClearSelection()
            Exit Sub
        End If

        ' A Nothing string compares equal to an empty one in VB, so a row without a stored code
        ' skips the database and is only removed from the grid.
        If te_cd <> Nothing Then

            Dim Param_Name() As String = {"", ""}
            Dim Param_value() As String = {"", ""}

            ' The ? marks are positional, so Param_value must list the code first and the company
            ' second.
            SQL = " Delete From Nyukin Where nyukin_cd = ? and company_cd = ?"

            Param_Name(0) = "@cd"
            Param_value(0) = te_cd

            Param_Name(1) = "@com"
            Param_value(1) = ClsGloval.gs_company

            ' When the delete fails the row stays in the grid and its selection is left in place.
            If modMSSSql.ParmExecute(SQL, Param_Name, Param_value, True) = False Then
                Exit Sub
            End If
        End If

        '行削除
        Me.fps_list.RemoveRows(row, 1)
        Me.fps_list.ClearSelection()
        sWaitTime(1000, "削除しました")
    End Sub
#End Region

#Region "データ更新前チェック"
    '-----------------------------------------------------------------------------------------------
    '   データ更新前チェック
    '-----------------------------------------------------------------------------------------------
    Private Function ue_preupdate() As Boolean
        Dim Code As String

        ' An empty grid is refused outright; otherwise every row is checked and rows with nothing
        ' to save are dropped.
        If Me.fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        Else
            Dim i As Integer = 0
            While i < Me.fps_list.RowCount
                If IsNothing(Me.fps_list.Cells(i, 0).Value) = False Then
                    ' Column 0 holds the code the user typed; column 8 holds the code as last
                    ' stored.
                    Code = BlankCheckValue((Me.fps_list.Cells(i, 0).Value), TypeS.Str).ToString()
                Else
                    Code = Nothing
                End If

                Dim te_cd As String
                If IsNothing(Me.fps_list.Cells(i, 8).Value) = False Then
                    te_cd = Me.fps_list.Cells(i, 8).Value.ToString()
                Else
                    te_cd = Nothing
                End If

                ' A row with no stored code and change flag 0 holds nothing to save, so it is
                ' removed and i is stepped back so that the row sliding into index i is not
                ' skipped by the i + 1 below. Example: rows 0 to 2 with row 1 blank: row 1 is
                ' removed, i goes 1 to 0 to 1, and the old row 2 is checked at index 1.
                If te_cd = Nothing And Me.fps_list.Cells(i, 9).Value = 0 Then
                    Me.fps_list.RemoveRows(i, 1)
                    i = i - 1
                Else
                    ' Every other row must have a code; the first failure activates the offending
                    ' cell and returns False, so ue_update writes nothing.
                    If Code = Nothing Or Code = "" Then
                        MessageBox.Show((i + 1).ToString() + "行目のコードが入力されていません。" + vbCrLf + _
                                        "コードを入力するか行を削除して下さい。", "確認")
                        Me.fp_list.Select()  '解除対象を見えるようにする
                        Me.fps_list.SetActiveCell(i, 0)
                        Return False
                    Else
                        ' Mode 1 makes DoubleChack name the row in its message and leave the
                        ' cell's value untouched.
                        If DoubleChack(i, 1) = False Then
                            Me.fp_list.Select()  '解除対象を見えるようにする
                            fps_list.ActiveRowIndex = i
                            fps_list.SetActiveCell(i, 0)
                            Return False
                        End If
                    End If
                End If
                i = i + 1
            End While
        End If
        ' True only when every remaining row has a code unique within the grid.
        Return True
    End Function
#End Region

#Region "再読込2"
    '-----------------------------------------------------------------------------------------------
    '   再読込
    '-----------------------------------------------------------------------------------------------
    Private Sub ue_query()
        ' Reloads the grid for the current company ordered by code, then adds one empty row at the
        ' end and puts the cursor in its code cell.
        Dim SQL As String
        Dim ds As New DataSet

        SQL = " Select nyukin_cd, nyukin_name, nyukin_syoki, bank_name, bank_branch_name, "
        SQL += "account_kind, account_no, account_name From Nyukin "
        ' The company code is placed in the SQL text with single quotes doubled, so a quote in it
        ' stays inside the string literal.
        SQL += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order by nyukin_cd "

        ' If the select fails the grid keeps its present rows, because they are cleared only after
        ' this point.
        If MySqlSelect(SQL, ds, True) = False Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        Dim i As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then
            Me.fp_list.ResumeLayout(False)
            For Each dtrow As DataRow In ds.Tables(0).Rows
                Me.fps_list.AddRows(i, 1)
                ' Column 0 and column 8 both receive nyukin_cd, and column 9 starts at 0, so a
                ' loaded row is written back only after a change sets its flag to 1.
                fps_list.Cells(i, 0).Value = BlankCheckValue(dtrow("nyukin_cd"), TypeS.Str)

                If BlankCheckValue(dtrow("nyukin_name"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 1).Value = BlankCheckValue(dtrow("nyukin_name"), TypeS.Str)
                End If

                ' The default flag is stored as text; only "1" shows checked, matching the "1" or
                ' "0" that ue_update writes.
                If dtrow("nyukin_syoki").ToString() = "1" Then
                    fps_list.Cells(i, 2).Value = True
                Else
                    fps_list.Cells(i, 2).Value = False
                End If

                If BlankCheckValue(dtrow("bank_name"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 3).Value = BlankCheckValue(dtrow("bank_name"), TypeS.Str)
                End If

                If BlankCheckValue(dtrow("bank_branch_name"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 4).Value = BlankCheckValue(dtrow("bank_branch_name"), TypeS.Str)
                End If

                If BlankCheckValue(dtrow("account_kind"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 5).Value = BlankCheckValue(dtrow("account_kind"), TypeS.Str)
                End If

                If BlankCheckValue(dtrow("account_no"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 6).Value = BlankCheckValue(dtrow("account_no"), TypeS.Str)
                End If

                If BlankCheckValue(dtrow("account_name"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 7).Value = BlankCheckValue(dtrow("account_name"), TypeS.Str)
                End If

                fps_list.Cells(i, 8).Value = BlankCheckValue(dtrow("nyukin_cd"), TypeS.Str)
                fps_list.Cells(i, 9).Value = 0

                'コードを固定
                fps_list.Cells(i, 0).Locked = True

                i = i + 1

            Next
            'コントロール再描画開始
            Me.fp_list.ResumeLayout(True)
        End If

        ' The trailing empty row is added even when the company has no rows, so there is always a
        ' row to type into.
        Me.fps_list.AddRows(i, 1)

        fps_list.ActiveRowIndex = i
        fps_list.SetActiveCell(i, 0)
        Me.fp_list.Select()
    End Sub
#End Region

#Region "データ更新処理"
    '-----------------------------------------------------------------------------------------------
    '   データ更新処理
    '-----------------------------------------------------------------------------------------------
    Private Function ue_update() As Boolean
        Dim Command As String
        Dim i As Integer = 0

        '更新前の入力チェック
        If ue_preupdate() = False Then
            Return False
        End If

        Dim ini_nyukin As String = ""
        If CheckSyokiFlg(ini_nyukin) = False Then
            Return False
        End If

        ' Rows are written one statement at a time; on a failed statement the function returns
        ' False at once, so rows already written stay saved with their flags reset while mod_flg
        ' stays True.
        While i < Me.fps_list.RowCount
            Dim code As String = BlankCheckValue(Me.fps_list.Cells(i, 0).Value, TypeS.Str).ToString()

            Dim te_cd As String
            If IsNothing(Me.fps_list.Cells(i, 8).Value) = False Then
                te_cd = Me.fps_list.Cells(i, 8).Value.ToString()
            Else
                te_cd = Nothing
            End If
            Dim nyu_name As String = BlankCheckValue(Me.fps_list.Cells(i, 1).Value, TypeS.Str).ToString()
            Dim syokis As String
            ' The checkbox state is stored as "1" or "0".
            If CBool(Me.fps_list.Cells(i, 2).Value) Then
                syokis = "1"
            Else
                syokis = "0"
            End If
            Dim kin_name As String = BlankCheckValue(Me.fps_list.Cells(i, 3).Value, TypeS.Str)
            Dim sit_name As String = BlankCheckValue(Me.fps_list.Cells(i, 4).Value, TypeS.Str)
            Dim p_kinds As String = BlankCheckValue(Me.fps_list.Cells(i, 5).Value, TypeS.Str)
            Dim p_no As String = BlankCheckValue(Me.fps_list.Cells(i, 6).Value, TypeS.Str)
            Dim fami_name As String = BlankCheckValue(Me.fps_list.Cells(i, 7).Value, TypeS.Str)

            ' Values are bound to the ? marks by position, so each index must follow the column
            ' order of the statement it is used with.
            Dim Param_Name() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}
            Dim Param_value() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}

            '新規登録
            If te_cd = Nothing Then
                Command = " Insert Into Nyukin( nyukin_cd, "
                Command += "nyukin_name,"
                Command += "nyukin_syoki,"
                Command += "toroku_dt,"
                Command += "koshin_dt,"
                Command += "nyukin_jotai,"
                Command += "company_cd, "
                Command += "bank_name, bank_branch_name, account_kind, account_no, account_name )"
                Command += "values( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

                Param_Name(0) = "@nyukin_cd"
                Param_value(0) = code
                Param_Name(1) = "@nyukin_name"
                Param_value(1) = nyu_name

                Param_Name(2) = "@nyukin_syoki"
                Param_value(2) = syokis

                Param_Name(3) = "@toroku_dt"
                Param_value(3) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                Param_Name(4) = "@koshin_dt"
                Param_value(4) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                Param_Name(5) = "@nyukin_jotai"
                Param_value(5) = "0"

                Param_Name(6) = "@company_cd"
                Param_value(6) = ClsGloval.gs_company

                Param_Name(7) = "@bank_name"
                Param_value(7) = kin_name
                Param_Name(8) = "@bank_branch_name"
                Param_value(8) = sit_name
                Param_Name(9) = "@account_kind"
                Param_value(9) = p_kinds
                Param_Name(10) = "@account_no"
                Param_value(10) = p_no
                Param_Name(11) = "@account_name"
                Param_value(11) = fami_name

                If modMSSSql.ParmExecute(Command, Param_Name, Param_value, True) = False Then
                    Return False
                End If


                ' After the insert the typed code becomes the stored code and its cell is locked,
                ' so later saves of this row take the UPDATE branch.
                Me.fps_list.Cells(i, 8).Value = code
                'コードを固定
                fps_list.Cells(i, 0).Locked = True

            Else

                'DBコードがあり、更新FLGが1の場合はアップデート
                If Me.fps_list.Cells(i, 9).Value = 1 Then
                    Command = " Update Nyukin Set "
                    Command += " nyukin_name = ?, "
                    Command += " nyukin_syoki = ?, "
                    Command += " koshin_dt = ?, "
                    Command += " bank_name = ?, "
                    Command += " bank_branch_name = ?, "
                    Command += " account_kind = ?, "
                    Command += " account_no = ?, "
                    Command += " account_name = ? "
                    Command += " Where nyukin_cd = ? and company_cd = ?"

                    Param_Name(0) = "@nyukin_name"
                    Param_value(0) = nyu_name
                    Param_Name(1) = "@nyukin_syoki"
                    Param_value(1) = syokis
                    Param_Name(2) = "@koshin_dt"
                    Param_value(2) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

                    Param_Name(3) = "@bank_name"
                    Param_value(3) = kin_name
                    Param_Name(4) = "@bank_branch_name"
                    Param_value(4) = sit_name
                    Param_Name(5) = "@account_kind"
                    Param_value(5) = p_kinds
                    Param_Name(6) = "@account_no"
                    Param_value(6) = p_no
                    Param_Name(7) = "@account_name"
                    Param_value(7) = fami_name

                    ' The WHERE uses the code from column 0, which is locked for stored rows and
                    ' so still equals the stored code.
                    Param_Name(8) = "@nyukin_cd"
                    Param_value(8) = code

                    Param_Name(9) = "@company_cd"
                    Param_value(9) = ClsGloval.gs_company

                    If modMSSSql.ParmExecute(Command, Param_Name, Param_value, True) = False Then
                        Return False
                    End If

                End If
            End If


            ' The flag is cleared for every row processed, whether or not it was written.
            Me.fps_list.Cells(i, 9).Value = 0
            i = i + 1
        End While

        ' The shared default code is replaced only after every row has been saved.
        ClsGloval.gs_nyukin = ini_nyukin
        mod_flg = False
        sWaitTime(1000, "保存しました")
        Return True
    End Function
#End Region

#Region "画面キャプチャ"
    '以下印刷関係
    Private WithEvents printDocument1 As New System.Drawing.Printing.PrintDocument
    Private memoryImage As Bitmap
    ''' <summary>
    ''' Copies the screen area under the form, at its location and size, into memoryImage after
    ''' freeing the previous image; ue_print calls it before opening the print dialog so the dialog
    ''' does not appear in the picture.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        myGraphics.Dispose()
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
    End Sub

    Private Sub printDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        ' The captured image is drawn unscaled at the top left of the page graphics.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
#End Region

#Region "画面印刷処理"
    '-------------------------------------------------------------------------------
    '   画面印刷処理
    '-------------------------------------------------------------------------------
    Private Sub ue_print()
        ' Binding printDocument1 to the dialog makes the printer chosen there apply to it;
        ' printing happens only on OK, and the dialog is disposed in either case.
        Dim myPrintDialog As New PrintDialog
        myPrintDialog.UseEXDialog = True

        Try
            'ダイアログボックスが表示されるとき選択されるように設定
            myPrintDialog.Document = printDocument1

            Me.CaptureScreen()
            '印刷実行
            If myPrintDialog.ShowDialog() = DialogResult.OK Then
                printDocument1.Print()
            End If
        Finally
            myPrintDialog.Dispose()
        End Try

    End Sub
#End Region

#Region "各種ボタン押下"
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_detail_delete.Click
        'データ削除実行前処理
        ue_detail_delete()
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click

        'データのアップデート処理
        ue_update()

    End Sub

    Private Sub cb_detail_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_detail_add.Click
        'データ追加実行前処理
        ue_detail_add()

    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        'データ印刷実行前処理
        ue_print()
    End Sub
#End Region

#Region "エンターキーおよびタブキー無効"
    ''' <summary>
    ''' Maps Enter to no action in the grid's input map for the state where a child of the grid,
    ''' such as the cell editor, has focus, so the grid itself does not move the cell and
    ''' fp_list_KeyDown alone decides where Enter goes.
    ''' </summary>
    Private Sub EnterKeyOff()

        'スプレッドにオリジナルのインプットマップを作成
        Dim im As New FarPoint.Win.Spread.InputMap
        'デフォルトのインプットマップのコピーを取得(他に変えれば標準のタブ移動可能[DefaultInputMap])
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        'エンターキーが押された時に何もしない設定
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub
#End Region

#Region "チェックの処理"
    '----------------------------------------------------------------------------------------------
    '   チェックの処理
    '----------------------------------------------------------------------------------------------
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' Checking the default box in one row unchecks it in every other row and flags those rows
        ' as changed, so only the newly checked row keeps it and the unchecked rows are written by
        ' the next save.
        If e.Column = 2 Then
            If CBool(fps_list.Cells(e.Row, e.Column).Value) Then

                Dim i2 As Integer
                For i2 = 0 To fps_list.RowCount - 1
                    If Not (i2 = e.Row) And fps_list.Cells(i2, 2).Value = True Then
                        fps_list.Cells(i2, 2).Value = False
                        fps_list.Cells(i2, 9).Value = 1
                    End If
                Next

            End If
        End If
    End Sub
#End Region

#Region "クリックしたときに位置を移動"
    '-------------------------------------------------------------------------------------
    '   クリックしたときに位置を移動    "fp_list_clickイベント"
    '-------------------------------------------------------------------------------------
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '列ヘッダークリック時には何もしない 
        If e.RowHeader = True Then Exit Sub
        ' Header clicks are ignored; a cell click makes its row the active one, which
        ' ue_detail_delete then acts on.
        If e.ColumnHeader = True Then Exit Sub

        fps_list.ActiveRowIndex = e.Row
    End Sub
#End Region

#Region "全角チェック"
    Private Sub fp_list_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change

        Select Case e.Column
            Case 0
                'コード重複チェック
                If Me.fps_list.Cells(e.Row, 0).Value <> Nothing AndAlso Me.fps_list.Cells(e.Row, 0).Value <> "" Then
                    Dim cd As String = Me.fps_list.Cells(e.Row, 0).Value
                    ' A code shorter than 3 characters is cleared with a message and the duplicate
                    ' check is skipped: "12" is cleared while "123" and "1234" are kept. Otherwise
                    ' DoubleChack in mode 0 clears a code that another row already uses.
                    If Len(cd) < 3 Then
                        MessageBox.Show("コードは3桁で入力して下さい。", "確認")
                        Me.fps_list.Cells(e.Row, 0).ResetValue()
                        Exit Select
                    End If
                End If

                DoubleChack(e.Row, 0)

        End Select

        '更新flgをたてる
        fps_list.Cells(e.Row, 9).Value = 1
        ' Every change, even one whose value was just reset, flags the row for saving and marks
        ' the form as modified.
        mod_flg = True  '修正フラグを設定
    End Sub

#End Region

#Region "エンターキー押下時の動作"
    '-----------------------------------------------------------------------------------------------
    '   エンターキー押下時の動作
    '-----------------------------------------------------------------------------------------------
    Private Sub fp_list_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        ' Enter moves to the next visible, unlocked cell, going right along the row and wrapping
        ' to column 0 of the next row after column_maxNo. It adds a row when leaving the last
        ' column of the last row. EditModeOn attaches this same handler to the cell editor and
        ' EditModeOff detaches it, so Enter behaves alike in and out of edit mode without stacking
        ' handlers.
        Select Case e.KeyData
            Case Keys.Enter

                '#### 2009.09.03 ####
                fp_list.EditMode = False

                ' Editing was ended just above, so the cell's value is committed before the active
                ' cell changes.
                Dim row As Integer = fps_list.ActiveRowIndex
                Dim col As Integer = fps_list.ActiveColumnIndex

                ' With column_maxNo 7: at column 7 of the last row a row is appended and the
                ' cursor goes to its column 0; at column 7 of row 3 out of 10 it goes to row 4,
                ' column 0; at column 4 it goes to column 5.
                If row = fps_list.RowCount - 1 And col = column_maxNo Then
                    ' 最終行の最終カラム
                    Call ue_detail_add()
                    row = row + 1
                    col = 0
                ElseIf col = column_maxNo Then
                    ' 各行の最終カラム
                    row = row + 1
                    col = 0
                Else
                    ' 各行の最終カラム以外
                    col = col + 1
                End If

                Me.fps_list.SetActiveCell(row, col)
                ' A locked or hidden target is skipped by calling the handler again with the same
                ' key, which starts from the cell just made active. Example: leaving column 7 onto
                ' a loaded row lands on locked column 0 and moves on to column 1, and from column
                ' 1 the hidden column 2 is passed over to column 3.
                If Me.fps_list.Cells(row, col).Locked Then
                    fp_list_KeyDown(sender, e)      '次のカラムへ移動
                    Return
                End If

                If Me.fps_list.Columns(col).Visible = False Then
                    fp_list_KeyDown(sender, e)      '次のカラムへ移動
                End If

        End Select
    End Sub
#End Region

#Region "編集モード移行、終了の処理"
    '-----------------------------------------------------------------------------------------------
    '   編集モード終了の処理
    '-----------------------------------------------------------------------------------------------
    Private Sub fp_list_EditModeOff(sender As Object, e As System.EventArgs) Handles fp_list.EditModeOff
        'エンター時の移動・行追加を無効にする
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    '-----------------------------------------------------------------------------------------------
    '   編集モード開始の処理
    '-----------------------------------------------------------------------------------------------
    Private Sub fp_list_EditModeOn(sender As Object, e As System.EventArgs) Handles fp_list.EditModeOn
        'エンター時の行の移動
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        '各項目に合わせてIMEモードを設定

        Dim sp As FarPoint.Win.Spread.SheetView = Me.fp_list.ActiveSheet
        ' IME follows the column: off for the code, Hiragana for name and bank text columns,
        ' disabled for the account number; other columns keep the editor's default.
        Select Case sp.ActiveColumnIndex
            Case 0
                Me.fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
            Case 1, 3, 4, 5, 7
                Me.fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Hiragana
            Case 6
                Me.fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable

        End Select
        sp = Nothing
    End Sub
    '-----------------------------------------------------------------------------------------------
    '   重複データチェック
    '-----------------------------------------------------------------------------------------------
    Private Function DoubleChack(ByVal row As Integer, ByVal mode As Integer) As Boolean
        ' Returns False when another row has the same code, comparing case-insensitively so "abc"
        ' matches "ABC"; an empty code in either row never counts. Mode 1 (save) names the row in
        ' its message, and any other mode (cell edit) clears the entered code.
        Dim iRow As Integer
        Dim cd As String = ""
        Dim cd2 As String = ""

        If IsNothing(Me.fps_list.Cells(row, 0).Value) = False Then
            cd = Me.fps_list.Cells(row, 0).Value.ToString()
        End If
        If cd = Nothing Then
            Return True
        End If
        '複数行のチェック
        For iRow = 0 To Me.fps_list.RowCount - 1
            If Not (iRow = row) Then
                cd2 = ""
                If IsNothing(Me.fps_list.Cells(iRow, 0).Value) = False Then
                    cd2 = Me.fps_list.Cells(iRow, 0).Value.ToString()
                End If
                If cd2 <> Nothing Then
                    If cd.ToLower = cd2.ToLower Then
                        If mode = 1 Then
                            MessageBox.Show((row + 1).ToString() + "行目のコードは既に使用されています。")
                        Else
                            MessageBox.Show("入力されたコードは既に使用されています。")
                            Me.fps_list.Cells(row, 0).ResetValue()
                        End If
                        Return False
                    End If
                End If
            End If

        Next


        Return True
    End Function
#End Region

#Region "初回起動時の項目"
    ''' <summary>
    ''' Finds the first row with the default box checked and returns its code through ini_nyukin;
    ''' with none checked it shows a message and returns False, which stops ue_update before any
    ''' write.
    ''' </summary>
    Private Function CheckSyokiFlg(ByRef ini_nyukin As String) As Boolean
        Dim i As Integer

        For i = 0 To fps_list.RowCount - 1
            If CBool(fps_list.Cells(i, 2).Value) = True Then
                ini_nyukin = fps_list.Cells(i, 0).Value
                Return True
            End If
        Next
        MessageBox.Show("初期で使用する入金方法が設定されていません。", "確認")

        Return False
    End Function
#End Region

End Class
