' Keeps a customer's dated response entries in a Spread grid and syncs them with the t_taiou_naiyo
' table. ue_query loads the rows for one customer and company. Cell edits and calendar picks set a
' hidden per-row change flag and the shared mod_flg. ue_preupdate then prunes or rejects rows, and
' ue_update inserts new rows, updates flagged ones and reloads. Row deletes go to the database at
' once, and a button column opens a detail form loaded by reflection.
Imports FarPoint.Win.Spread
Imports cls
Imports cmn
Imports cmn.cmnModule

''' <summary>
''' Grid columns: 0 is the date, 1 opens the calendar via its button, 2 is the text, 3 is the hidden
''' seq_no and 4 is the hidden change flag (0 loaded or saved, 1 edited). A detail button column is
''' added after them at load.
''' </summary>
Public Class Uct_cust_taiou
    Private column_maxNo As Integer = 2
    ''' <summary>
    ''' Both selection colors are filled in by GetSelectionColor during Load before they are applied
    ''' to the sheet.
    ''' </summary>
    Private gs_selectforecolor As Color = New System.Drawing.Color
    Private gs_selectbackcolor As Color = New System.Drawing.Color
    ''' <summary>
    ''' Holds the active cell's value from when editing or the calendar starts, so the end value can
    ''' be compared to decide whether the row changed.
    ''' </summary>
    Private OriginalVal As String   ' アクティブセル値退避

    ''' <summary>
    ''' Set by edits and calendar picks, cleared only by a successful ue_update, and reported to the
    ''' host through SetModFlg when the control loses focus.
    ''' </summary>
    Private mod_flg As Boolean = False 'データが変更されたかのフラグ

    '変更フラグ設定
    Public Event SetModFlg(ByVal flg As Boolean)

    ''' <summary>
    ''' Set as the string form of the id passed to ue_query; before the first query it is unset, and
    ''' the detail button refuses to open.
    ''' </summary>
    Private custid As String


    Private Sub Uct_cust_taiou_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        RaiseEvent SetModFlg(mod_flg)
    End Sub

    ' Form Load
    Private Sub Uct_cust_taiou_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' データ用選択色取得
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' 選択色をセット
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        ' Only the selection colors are set here; the selection style above makes the sheet use
        ' them.
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        ' Enter's default Spread action is removed first, so fp_list_KeyDown alone decides where
        ' Enter moves.
        Call EnterKeyOff()

        Dim dtct_dt As New FarPoint.Win.Spread.CellType.DateTimeCellType
        ' A date cell with no value starts at today's date when edited.
        dtct_dt.DateDefault = Date.Today.Date
        fps_list.Columns(0).CellType = dtct_dt

        fps_list.Columns(3).Visible = False
        fps_list.Columns(4).Visible = False

        Try

            ' The new column becomes the last one, which is how ButtonClicked recognises the
            ' detail button as ColumnCount - 1.
            fps_list.ColumnCount = fps_list.ColumnCount + 1

            fps_list.ColumnHeader.Cells(0, fps_list.ColumnCount - 1).Value = " "

            '文字種別変更
            Dim ct As New FarPoint.Win.Spread.CellType.ButtonCellType
            ct.Text = "詳細へ"
            fps_list.Columns(fps_list.ColumnCount - 1).CellType = ct


            '自動改行、及び文字種別の変更
            Dim tct As New FarPoint.Win.Spread.CellType.TextCellType
            ' This is Int32.MaxValue, so the text column has no practical length limit; Multiline
            ' lets long entries wrap.
            tct.MaxLength = 2147483647
            tct.Multiline = True
            tct.CharacterSet = CharacterSet.AllIncludingHalfWidthKana
            fps_list.Columns(2).CellType = tct

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clears every row and resets the active cell to the top-left, leaving an empty grid with no
    ''' seq_no values.
    ''' </summary>
    Public Sub ue_new()

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

    End Sub

    Public Function ue_query(ByVal id As Long) As Boolean

        ' The Long id is stored as a string; ButtonClicked later passes it back to this function
        ' for a reload.
        custid = id

        Dim sle As String = ""
        Dim job As New DataSet
        Dim i As Integer

        sle = "SELECT taiou_dt, Customer_id, seq_no, taiou_naiyo FROM t_taiou_naiyo " + vbCrLf
        ' The company code has its single quotes doubled before going into the literal, and the id
        ' is numeric, so it needs no quoting.
        sle &= "WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND ( Customer_id = " & id.ToString & " ) " + vbCrLf
        ' Newest dates come first; entries sharing a date are ordered by seq_no, highest first.
        sle &= "ORDER BY taiou_dt DESC, seq_no DESC"

        ' On a failed select the grid is left untouched and False is returned.
        If MySqlSelect(sle, job, True) = False Then Return False


        '初期化
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        i = 0

        Me.fp_list.SuspendLayout()


        If job.Tables(0).Rows.Count > 0 Then

            For Each row As DataRow In job.Tables(0).Rows

                fps_list.AddRows(i, 1)

                ' A null date gives an empty string from ToString, which VB treats as equal to
                ' Nothing, so the date cell stays blank.
                If row("taiou_dt").ToString() <> Nothing Then
                    fps_list.Cells(i, 0).Value = row("taiou_dt")
                End If

                If BlankCheckValue(row("taiou_naiyo"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 2).Value = BlankCheckValue(row("taiou_naiyo"), TypeS.Str)
                End If

                ' The seq_no in column 3 marks the row as already stored; ue_update and
                ' ue_detail_delete rely on it to choose UPDATE or DELETE.
                fps_list.Cells(i, 3).Value = row("seq_no")
                ' Freshly loaded rows start unchanged, so ue_update skips them until an edit sets
                ' the flag to 1.
                fps_list.Cells(i, 4).Value = 0

                i += 1

            Next

        End If

        ' An empty result still leaves one blank row, so the user can type a first entry straight
        ' away.
        If fps_list.RowCount = 0 Then
            fps_list.AddRows(i, 1)
        End If

        fp_list.Select()
        Me.fp_list.ResumeLayout(True)


        Return True

    End Function

    Private Sub ue_detail_add()

        ' The current row count is the index of the row being appended; for example, with 3 rows
        ' the new one is row 3.
        Dim newritu As Integer = fps_list.RowCount

        fps_list.AddRows(newritu, 1)
        ' Scrolls so the new row sits at the top of the viewport, then puts the cursor in its date
        ' cell.
        fp_list.SetViewportTopRow(0, newritu)
        fps_list.ActiveRowIndex = newritu
        fps_list.SetActiveCell(newritu, 0)

        ' 切り替え時の下処理---
        fp_list.Select()

    End Sub

    Private Sub ue_detail_delete()

        ' データが無ければ終わり
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        Dim fi_row As Integer = fps_list.ActiveRowIndex

        ' Highlighting the first three cells of the row shows which row the confirmation dialog
        ' refers to; No clears the highlight and keeps the row.
        fps_list.SetActiveCell(fi_row, 3)
        fps_list.AddSelection(fi_row, 0, 1, 3)

        Dim dlp As DialogResult = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dlp = Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If

        Dim seq_no As String
        seq_no = Nothing

        If IsNothing(fps_list.Cells(fi_row, 3).Value) <> True Then
            seq_no = fps_list.Cells(fi_row, 3).Value.ToString
        End If


        Dim sql_ue As String
        ' Rows without a seq_no exist only in the grid, so they are removed without touching the
        ' database.
        If seq_no <> Nothing Then
            Dim cols() As String = {"", ""}
            Dim cols_data() As String = {"", ""}

            sql_ue = " Delete From t_taiou_naiyo Where seq_no = ? and company_cd = ?"

            cols(0) = "@cd"
            cols_data(0) = seq_no
            cols(1) = "@com"
            cols_data(1) = ClsGloval.gs_company
            ' If the database delete fails, the grid row is kept so grid and table stay matched.
            If ParmExecute(sql_ue, cols, cols_data, True) = False Then Exit Sub
        End If

        fps_list.RemoveRows(fi_row, 1)
        fps_list.ClearSelection()

        Call sWaitTime(1000, "削除しました")

    End Sub

    Public Function ue_preupdate() As Boolean

        Dim i As Integer
        Dim seq_no As String
        Dim tmp_date As DateTime

        If fps_list.RowCount <= 0 Then
            'データなし
        Else

            i = 0
            ' A Do While loop is used because rows are removed mid-loop and the index must be
            ' adjusted by hand.
            Do While i < fps_list.RowCount

                If IsNothing(fps_list.Cells(i, 3).Value) <> True Then
                    seq_no = fps_list.Cells(i, 3).Value.ToString
                Else
                    seq_no = Nothing
                End If


                If IsNothing(fps_list.Cells(i, 0).Value) <> True Then
                    tmp_date = fps_list.Cells(i, 0).Value
                Else
                    tmp_date = Nothing
                End If

                ' A row with no seq_no and flag 0 is a new row that was never edited, so it is
                ' dropped instead of being inserted empty.
                If seq_no = Nothing And fps_list.Cells(i, 4).Value = 0 Then

                    '登録時に有る行で未入力対応日のままの時は行を削除してしまう
                    fps_list.RemoveRows(i, 1)
                    ' Stepping back one makes the following increment land on the row that shifted
                    ' into this index; for example, removing row 1 of 3 means the old row 2 is
                    ' checked next as row 1.
                    i = i - 1

                ElseIf tmp_date = Nothing And fps_list.Cells(i, 4).Value = 1 Then

                    '修正の時は未入力対応日を許さない

                    MessageBox.Show(CType(i + 1, String) & "行目の対応日が入力されていません。" + vbCrLf + "対応日を入力するか行を削除して下さい。", "確認")

                    ' Validation stops at the first edited row with no date; the message shows it
                    ' as a 1-based row number.
                    Return (False)

                End If

                i = i + 1
            Loop

        End If

        Return (True)

    End Function

    ''' <summary>
    ''' Every row without a seq_no is inserted, which is why ue_preupdate must already have dropped
    ''' untouched new rows and rejected undated edited ones. Existing rows whose flag is 0 are left
    ''' alone.
    ''' </summary>
    Public Function ue_update(ByVal id As Long) As Boolean

        Dim sql_ue As String
        Dim seq_no As String
        Dim tmp_date As DateTime

        For i = 0 To fps_list.RowCount - 1

            If IsNothing(fps_list.Cells(i, 3).Value) <> True Then
                seq_no = fps_list.Cells(i, 3).Value.ToString
            Else
                seq_no = Nothing
            End If


            If fps_list.Cells(i, 0).Value <> Nothing Then
                tmp_date = fps_list.Cells(i, 0).Value
            Else
                tmp_date = Nothing
            End If

            Dim naiyo As String = BlankCheckValue(fps_list.Cells(i, 2).Value, TypeS.Str)

            Dim cols() As String = {"", "", "", ""}
            Dim cols_data() As String = {"", "", "", ""}

            If seq_no = Nothing Then
                '新レコード

                sql_ue = " Insert Into t_taiou_naiyo( Customer_id, "
                sql_ue &= "taiou_dt,"
                sql_ue &= "taiou_naiyo,"
                sql_ue &= "company_cd )"
                sql_ue &= "values( ?, ?, ?, ? )"

                cols(0) = "@Customer_id"
                cols_data(0) = id.ToString
                cols(1) = "@taiou_dt"
                ' The date is passed as its string form; the new seq_no is not sent and is only
                ' read back by the reload at the end.
                cols_data(1) = tmp_date.ToString
                cols(2) = "@taiou_naiyo"
                cols_data(2) = naiyo
                cols(3) = "@company_cd"
                cols_data(3) = ClsGloval.gs_company
                ' A failure returns at once, and rows handled before it stay written with their
                ' flags already reset.
                If ParmExecute(sql_ue, cols, cols_data, True) = False Then Return (False)

            Else
                '既存の行
                If fps_list.Cells(i, 4).Value = 1 Then
                    '修正レコード
                    sql_ue = " Update t_taiou_naiyo Set "
                    sql_ue &= " taiou_dt = ?, "
                    sql_ue &= " taiou_naiyo = ? "
                    sql_ue &= " Where seq_no = ? and company_cd = ?"

                    cols(0) = "@taiou_dt"
                    cols_data(0) = tmp_date.ToString
                    cols(1) = "@taiou_naiyo"
                    cols_data(1) = naiyo
                    cols(2) = "@seq_no"
                    cols_data(2) = seq_no
                    cols(3) = "@company_cd"
                    cols_data(3) = ClsGloval.gs_company
                    If ParmExecute(sql_ue, cols, cols_data, True) = False Then Return (False)

                End If

            End If

            ' Resetting the flag after each row keeps a repeated save from updating the same row
            ' twice.
            fps_list.Cells(i, 4).Value = 0

        Next

        mod_flg = False

        ' Reloading picks up the seq_no values of newly inserted rows and the stored order; its
        ' result is not checked.
        ue_query(id)

        Return (True)

    End Function

    ' SPREAD Enter Keyを押してもEditModeをOffにする処理
    Private Sub EnterKeyOff()

        Dim fpi_spread_map As New InputMap

        '' 入力状態がONの時のデータグリッドのキーマップを取得する 
        fpi_spread_map = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        '追加する 「キーコード」「デフォルトの動作」「SpreadActions.None」 
        fpi_spread_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), _
                           FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    ' セルクリック時のイベント
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Dim cal As Frm_Calendar

        ' カレンダーコールとセル内容に合わせた表示処理
        If e.Column = 1 Then
            ' オリジナル値退避
            OriginalVal = CType(Me.fps_list.Cells(e.Row, 0).Value, String)

            Dim Cellpoint As New Rectangle
            ' The rectangle of this row's column 1 cell is used to place the calendar just below
            ' it, one default row height down.
            Cellpoint = Me.fp_list.GetCellRectangle(0, 0, e.Row, 1) ' Col = 1



            cal = New Frm_Calendar

            cal.Location = Me.fp_list.PointToScreen(New Point(Cellpoint.X, Cellpoint.Y + Me.fps_list.Rows.Default.Height))

            ' An empty date cell leaves the calendar on its own default date.
            If Me.fps_list.Cells(e.Row, 0).Value Is Nothing Then
            Else
                cal.idt_selectDate = Me.fps_list.Cells(e.Row, 0).Value

            End If

            Dim cal_row As Integer = e.Row
            Dim cal_orig As String = OriginalVal
            AddHandler cal.Click_day, Sub(dt As Date)
                                          OriginalVal = cal_orig
                                          fps_list.ActiveRowIndex = cal_row
                                          SetDateOfCalendar(dt)
                                      End Sub
            ' The calendar is modeless, so the row whose button was pressed is made active again
            ' before SetDateOfCalendar writes the clicked day.
            cal.Show()

        ElseIf e.Column = Me.fps_list.ColumnCount - 1 Then  ' .ColumnCountは列の数を返す関数なので'-1'で明細の最後の列インデックス（ボタンの列）を決めている

            If custid = "" Then
                MessageBox.Show("お客様が指定されていません。")
                Exit Sub
            End If

            Dim seq As String = ""

            Try
                ' A row without a seq_no throws on ToString and becomes an empty string, which the
                ' detail form receives for a new entry.
                seq = fps_list.Cells(e.Row, 3).Value.ToString
            Catch ex As Exception
                seq = ""
            End Try

            If seq Is Nothing Then
                seq = ""
            End If

            '対応内容詳細へ渡して遷移
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\syanai.dll") Then

                Dim myasm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(Application.StartupPath + "\syanai.dll")
                Dim mytype As Type = myasm.GetType("syanai.frm_taiou_detail")    'フォーム+名前空間名

                'コンストラクタから呼び出したフォームオブジェクト作成
                Dim myform As Object = Activator.CreateInstance(mytype, New Object() {ClsGloval})
                myform.is_seq = seq
                myform.is_custid = custid

                myform.ShowDialog()    'モーダル ﾓｰﾄﾞﾚｽでﾌｫｰﾑ表示(public関数であればフォームを明示的に開いたものにすれば参照可能)

                'unloadに変わるもの
                myform.Dispose()
            Else

                Dim myasm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(Application.StartupPath + "\CTIClient.exe")
                Dim mytype As Type = myasm.GetType("frm_taiou_detail")    'フォーム+名前空間名

                'コンストラクタから呼び出したフォームオブジェクト作成
                Dim myform As Object = Activator.CreateInstance(mytype, New Object() {ClsGloval})
                myform.is_seq = seq
                myform.is_custid = custid

                myform.ShowDialog()    'モーダル ﾓｰﾄﾞﾚｽでﾌｫｰﾑ表示(public関数であればフォームを明示的に開いたものにすれば参照可能)

                'unloadに変わるもの
                myform.Dispose()

            End If

            ' Reloading replaces every row, so it is skipped while the grid holds unsaved edits.
            If Not mod_flg Then
                ue_query(custid)
            End If

        End If

    End Sub

    ' カレンダー日付クリック時のイベント
    Private Sub SetDateOfCalendar(ByVal dt As Date)

        '   クリック押下時の処理

        Me.fps_list.Cells(fps_list.ActiveRowIndex, 0).Value = dt.ToString("yyyy/MM/dd")

        ' The cell now holds the formatted string, so picking the same date that was already there
        ' leaves the row unflagged.
        If OriginalVal <> Me.fps_list.Cells(fps_list.ActiveRowIndex, 0).Value Then
            mod_flg = True
            fps_list.Cells(fps_list.ActiveRowIndex, 4).Value = 1
        End If

        ' After a date is chosen the cursor moves to the text column of the same row.
        Me.fps_list.SetActiveCell(fps_list.ActiveRowIndex, 2)


    End Sub

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored so only real data rows become active.
        If e.RowHeader Then
            Exit Sub
        End If
        If e.ColumnHeader Then
            Exit Sub
        End If


        Me.fps_list.ActiveRowIndex = e.Row
    End Sub

    ' KeyDown
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData
            Case Keys.Enter

                Dim fi_row As Integer = fps_list.ActiveRowIndex
                Dim fi_col As Integer = fps_list.ActiveColumnIndex

                ' Enter in the date column leaves edit mode and jumps two columns to the text,
                ' skipping the calendar button column; elsewhere the cursor stays in its column.
                If fi_col = 0 Then
                    fp_list.EditMode = False
                    fi_col = fi_col + 2
                End If

                fps_list.SetActiveCell(fi_row, fi_col)

                ' When the target cell is locked, the handler runs again from the newly active
                ' cell.
                If fps_list.Cells(fi_row, fi_col).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ' EditModeOff
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff

        ' KeyDownの削除
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim spd As FarPoint.Win.Spread.SheetView
        spd = fp_list.ActiveSheet

        ' アクティブセル列でイベント分ける
        Select Case spd.ActiveColumnIndex
            ' Only the date and text columns take part in change tracking; a different end value
            ' marks the row with flag 1 and sets mod_flg.
            Case 0, 2
                If fps_list.RowCount > 0 Then
                    If OriginalVal <> Me.fps_list.Cells(spd.ActiveRowIndex, spd.ActiveColumnIndex).Value Then
                        mod_flg = True
                        fps_list.Cells(spd.ActiveRowIndex, 4).Value = 1
                    End If
                End If

        End Select

    End Sub

    ' EditModeOn
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn

        ' KeyDownの追加
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim spd As FarPoint.Win.Spread.SheetView
        spd = fp_list.ActiveSheet

        ' アクティブセル列でイベント分ける
        Select Case spd.ActiveColumnIndex
            Case 0
                ' Date entry switches the IME off, while text entry switches it to Hiragana; both
                ' record the starting value for the comparison in EditModeOff.
                Me.fp_list.EditingControl.ImeMode = ImeMode.Off
                OriginalVal = Me.fps_list.Cells(spd.ActiveRowIndex, spd.ActiveColumnIndex).Value
            Case 2
                Me.fp_list.EditingControl.ImeMode = ImeMode.Hiragana
                OriginalVal = Me.fps_list.Cells(spd.ActiveRowIndex, spd.ActiveColumnIndex).Value
        End Select

    End Sub

    ' 行追加
    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_detail_add.Click
        ' Appends an empty row at the end and places the cursor in its date cell.
        Call ue_detail_add()
    End Sub

    ' 行削除
    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        ' Asks for confirmation and then deletes the active row; a stored row is also deleted from
        ' the database at once, without waiting for ue_update.
        Call ue_detail_delete()
    End Sub


End Class
