' Maintains the blocks of tracking numbers stored in m_ctrl_toiawase for the logged-in company,
' one row per shipment type, for the carrier chosen in the combo. Loading fills the carrier combo,
' and each selection, including the first one made during load, runs ue_query to rebuild the
' fps_list sheet. Each cell edit is bracketed by two handlers: EditModeOn records the old value,
' and EditModeOff sets the row's hidden update flag and mod_flg and recomputes the derived end and
' current numbers through SetToiawase or SetToiawase2. ue_update validates through ue_preupdate
' and writes only the flagged rows; it is reached from the save button, Ctrl+S and the closing
' prompt. The import button fills rows from a text file in the same way, and nothing from it is
' stored until a save.
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class Frm_ctrl_toiawase
    Implements cls.If_plugin

    ''' <summary>
    ''' When the active column equals this value, Enter navigation in fp_list_KeyDown wraps to
    ''' column 1 of the next row.
    ''' </summary>
    Private column_maxNo As Integer = 5
    ''' <summary>
    ''' Both selection colours start empty and are filled by GetSelectionColor in the load handler
    ''' before they are applied to the sheet.
    ''' </summary>
    Private gs_selectforecolor As System.Drawing.Color = Nothing        '選択行の色
    Private gs_selectbackcolor As System.Drawing.Color = Nothing        '選択行の色
    ''' <summary>
    ''' Set by any change recorded in EditModeOff or by an import, and cleared only after ue_update
    ''' has gone through every row; FormClosing uses it to decide whether to offer saving.
    ''' </summary>
    Private mod_flg As Boolean = False
    ''' <summary>
    ''' Carrier codes kept in the same order as the combo items, so cbo_gyosya.SelectedIndex indexes
    ''' both this list and the combo.
    ''' </summary>
    Private ListGyosya As System.Collections.Generic.List(Of String) = New List(Of String)
    ''' <summary>
    ''' Cell value captured when a cell enters edit mode; EditModeOff compares the edited value
    ''' against it to decide whether the row changed.
    ''' </summary>
    Private OriginalVal As String               '更新前の値

    '*******************************************************
    '
    '
    '   機能   : フォームのCLOSE処理でデータの保存処理を行う
    '   引数   : sender = object
    '            e      = EventArgs
    '   戻り値 : なし
    '
    '   備考   :
    '*******************************************************
    Private Sub Frm_ctrl_toiawase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'データの内容に変更がある時は保存するか確認する
        If mod_flg = True Then
            ' The default button is No, and answering No lets the form close without saving.
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                             "保存の確認",
                                                             MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.None,
                                                             MessageBoxDefaultButton.Button2)

            '戻り値によって処理を分ける
            If result = DialogResult.Yes Then

                ' ue_update returns False when validation fails, when the user declines the final
                ' confirmation or when a database update fails; cancelling the close keeps the
                ' form and its edits open.
                If ue_update() = False Then
                    e.Cancel = True
                End If

            End If

        End If

    End Sub

    '*******************************************************
    '
    '
    '   機能   : キー操作を行う
    '   引数   : sender = object
    '            e      = EventArgs
    '   戻り値 : なし
    '
    '   備考   :
    '*******************************************************
    Private Sub Frm_ctrl_toiawase_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'このフォームでのキー操作を行う
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then

            ' Focus is taken off the grid onto the save button, where a mouse click on that button
            ' would also leave it, before ue_update reads the cells.
            cb_update.Focus()

            ' The return value is ignored here; validation failures are reported by message boxes
            ' inside ue_preupdate.
            ue_update() '保存処理

        End If

    End Sub

    '*******************************************************
    '
    '
    '   機能   : フォームロード
    '   引数   : sender = object
    '            e      = EventArgs
    '   戻り値 : なし
    '
    '   備考   :
    '*******************************************************
    Private Sub Frm_ctrl_toiawase_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The global zoom setting decides whether GcResize1 may resize the form's controls.
        If Mod_variable.ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        WindowState = FormWindowState.Maximized

        '初期設定
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        ' Selection colours from the shared helper replace the sheet's default highlight.
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'エンターキー無効
        EnterKeyOff()

        'DBｺｰﾄﾞ、更新FLG非表示
        fps_list.Columns(6).Visible = False
        ' Column 6 holds the type code, 7 the update flag (0 or 1) and 8 the start number as it
        ' will be saved; all three are working data for ue_update and are kept hidden.
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False

        '問い合わせデータ
        GetGyosya()

    End Sub

    ''' <summary>
    ''' The plugin members pass the shared global settings object to the host and let the host
    ''' replace it; this form reads the company code and the zoom flag from that object.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Mod_variable.ClsGloval = val
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the selected carrier. Each row gets the stored count, start, end and
    ''' current numbers, expiry, type code, record ID and the second block's count, start and end.
    ''' Every row starts with update flag 0, so only later edits are saved.
    ''' </summary>
    Private Sub ue_query()
        '問い合わせデータ取得
        Dim RTN As Boolean
        Dim SQL_STR As String
        Dim gyosya As String
        Dim tmpDs As DataSet
        Dim newRow As Integer

        Try
            ' With no selection, SelectedIndex is -1 and indexing the list throws; that exception
            ' becomes the prompt to choose a carrier.
            gyosya = ListGyosya(cbo_gyosya.SelectedIndex)
        Catch ex As Exception
            MessageBox.Show("運送業者を選択してください。")
            cbo_gyosya.Select()
            Exit Sub
        End Try

        ' Carrier code 10 alone is offered the file import button; for it the three labels are
        ' hidden, and for every other carrier they are shown.
        If gyosya = "10" Then
            cb_import.Visible = True
            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
        Else
            cb_import.Visible = False
            Label1.Visible = True
            Label2.Visible = True
            Label3.Visible = True
        End If

        tmpDs = New DataSet

        'ＳＱＬ文の設定
        SQL_STR = " Select syubetu, toiawase_s, toiawase_e, toiawase, wariatesu, riyokigen,toi_id, toiawase_s1, toiawase_e1, wariatesu1 From m_ctrl_toiawase "

        '送り主情報
        SQL_STR &= "Where company_cd = '" & Mod_variable.ClsGloval.gs_company.Replace("'", "''") & "' and "
        ' The carrier code comes from m_gyosya through ListGyosya and is inserted unquoted as a
        ' number, while the company code is quoted with its single quotes doubled.
        SQL_STR &= "gyosya_cd = " & gyosya

        ' Rows of type 99 are returned only when a wakayama.dll file sits in the application
        ' folder; otherwise the extra filter excludes them.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\wakayama.dll") = True Then


        Else
            SQL_STR &= " and syubetu <> 99 "
        End If


        SQL_STR &= " Order by syubetu "

        ' The header cell over column 1 spans columns 1 to 4, so those four share one caption.
        fps_list.ColumnHeader.Cells(0, 1).ColumnSpan = 4

        '不要列を隠す
        fps_list.Columns(5).Visible = False

        ' The second-block columns are made visible again after every query.
        fps_list.Columns(10).Visible = True '割当数
        fps_list.Columns(11).Visible = True '開始番号
        fps_list.Columns(12).Visible = True '終了番号

        'ＳＱＬ文を実行する
        RTN = MySqlSelect(SQL_STR, tmpDs, True)
        ' When the query fails, the grid keeps whatever rows it already had.
        If RTN = False Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        ' Clearing the rows here discards any edits made for the previously selected carrier.
        fps_list.RowCount = 0

        newRow = 0

        If tmpDs.Tables(0).Rows.Count > 0 Then

            fp_list.ResumeLayout(False)

            For Each dRow As DataRow In tmpDs.Tables(0).Rows

                fps_list.AddRows(newRow, 1)

                ' Unknown type codes show as an empty label; the code itself is kept in hidden
                ' column 6.
                fps_list.Cells(newRow, 0).Value = GetSyubetu(dRow("syubetu").ToString)
                ' A NULL count converts to an empty string, which VB treats as equal to Nothing,
                ' so the cell stays empty instead of showing 0.
                If dRow("wariatesu").ToString <> Nothing Then fps_list.Cells(newRow, 1).Value = Convert.ToDecimal(dRow("wariatesu"))

                If BlankCheckValue(dRow("toiawase_s"), TypeS.Str) <> "" Then
                    fps_list.Cells(newRow, 2).Value = BlankCheckValue(dRow("toiawase_s"), TypeS.Str)
                    ' The stored start is copied to hidden column 8, which is the value ue_update
                    ' writes back as toiawase_s.
                    fps_list.Cells(newRow, 8).Value = BlankCheckValue(dRow("toiawase_s"), TypeS.Str)
                End If
                If BlankCheckValue(dRow("toiawase_e"), TypeS.Str) <> "" Then fps_list.Cells(newRow, 3).Value = BlankCheckValue(dRow("toiawase_e"), TypeS.Str)
                ' The end and current numbers are always locked because SetToiawase derives them;
                ' Enter navigation skips locked cells.
                fps_list.Cells(newRow, 3).Locked = True
                If BlankCheckValue(dRow("toiawase"), TypeS.Str) <> "" Then fps_list.Cells(newRow, 4).Value = BlankCheckValue(dRow("toiawase"), TypeS.Str)
                fps_list.Cells(newRow, 4).Locked = True

                If dRow("riyokigen").ToString <> Nothing Then
                    Try
                        ' An expiry that cannot be read as a date is left blank instead of
                        ' stopping the load.
                        fps_list.Cells(newRow, 5).Value = Convert.ToDateTime(dRow("riyokigen"))
                    Catch ex As Exception

                    End Try
                End If

                fps_list.Cells(newRow, 6).Value = dRow("syubetu").ToString
                ' 0 means unchanged; EditModeOff and the import set it to 1.
                fps_list.Cells(newRow, 7).Value = 0
                ' Column 9 keeps the record ID, which cb_import_Click uses to refuse a file that
                ' was already imported.
                fps_list.Cells(newRow, 9).Value = dRow("toi_id").ToString

                If dRow("wariatesu1").ToString <> Nothing Then fps_list.Cells(newRow, 10).Value = Convert.ToDecimal(dRow("wariatesu1"))

                If BlankCheckValue(dRow("toiawase_s1"), TypeS.Str) <> "" Then fps_list.Cells(newRow, 11).Value = BlankCheckValue(dRow("toiawase_s1"), TypeS.Str)

                If BlankCheckValue(dRow("toiawase_e1"), TypeS.Str) <> "" Then fps_list.Cells(newRow, 12).Value = BlankCheckValue(dRow("toiawase_e1"), TypeS.Str)

                newRow += 1

            Next

            fp_list.ResumeLayout(True)

            fps_list.ActiveRowIndex = 0
            ' The user starts on the allocation count of the first row.
            fps_list.SetActiveCell(0, 1)

            fp_list.Select()

        End If

    End Sub

    ''' <summary>
    ''' Validates every row before saving and then asks for a final confirmation. In each block the
    ''' count and the start number must be both given or both empty, where a count that reads as 0
    ''' counts as empty. For example, count 5 with no start fails on the start check, and a start
    ''' with count 0 fails on the count check. Focus jumps to the offending cell, and True is
    ''' returned only when all rows pass and the user answers Yes.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        Dim i As Integer
        Dim result As DialogResult

        '行数チェック
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        '必須入力チェック
        For i = 0 To fps_list.RowCount - 1

            '開始番号チェック
            If BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Num).ToString <> "0" AndAlso BlankCheckValue(fps_list.Cells(i, 2).Value, TypeS.Str).ToString = "" Then
                MessageBox.Show((i + 1).ToString & "行目の開始番号が入力されていません。", "確認")
                fps_list.SetActiveCell(i, 2)
                fp_list.Select()
                Return False
            End If

            '割当て数チェック
            If BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Num).ToString = "0" AndAlso BlankCheckValue(fps_list.Cells(i, 2).Value, TypeS.Str).ToString <> "" Then
                MessageBox.Show((i + 1).ToString & "行目の割当数が入力されていません。", "確認")
                fps_list.SetActiveCell(i, 1)
                fp_list.Select()
                Return False
            End If

            '開始番号2チェック
            If BlankCheckValue(fps_list.Cells(i, 10).Value, TypeS.Num).ToString <> "0" AndAlso BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str).ToString = "" Then
                MessageBox.Show((i + 1).ToString & "行目の開始番号2が入力されていません。", "確認")
                fps_list.SetActiveCell(i, 10)
                fp_list.Select()
                Return False
            End If

            '割当て数2チェック
            If BlankCheckValue(fps_list.Cells(i, 10).Value, TypeS.Num).ToString = "0" AndAlso BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str).ToString <> "" Then
                MessageBox.Show((i + 1).ToString & "行目の割当数2が入力されていません。", "確認")
                fps_list.SetActiveCell(i, 10)
                fp_list.Select()
                Return False
            End If

            '有効期限チェック
            If fps_list.Cells(i, 5).Value <> Nothing Then
                Try
                    Dim S As Date = Convert.ToDateTime(fps_list.Cells(i, 5).Value)
                Catch ex As Exception
                    MessageBox.Show((i + 1).ToString & "行目の有効期限の入力に誤りがあります。" & vbCrLf &
                                    "確認して入力し直してください。",
                                    "確認")
                    fps_list.SetActiveCell(i, 5)
                    fp_list.Select()
                    Return False
                End Try
            End If
        Next

        '最終確認
        result = MessageBox.Show("割当数と開始番号は一度入力すると修正できません。入力に間違いはありませんか？" & vbCrLf &
                                "そのまま登録してよければ「はい」ボタンを、もう一度確認する場合は「いいえ」ボタンを押してください。",
                        "確認",
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Question,
                        MessageBoxDefaultButton.Button2)

        ' Answering No, which is also the default button, returns False so nothing is written; the
        ' message warns that the count and start cannot be changed once registered.
        If result = DialogResult.No Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Saves the flagged rows. After ue_preupdate passes, each row's cells are read into strings,
    ''' with an empty count, second count or expiry sent as Nothing. A row whose flag is 1 gets one
    ''' parameterized UPDATE keyed on company, carrier and type code. The flag of each processed row
    ''' is reset to 0. If an UPDATE fails the method returns False at once, so rows already written
    ''' stay saved, later rows stay flagged and mod_flg stays set.
    ''' </summary>
    Private Function ue_update() As Boolean

        Dim Syubetsu, GyosyaCD, DBTOISTART_CD, DBTOI_CD2, DBTOISTART_NO2, DBTOIEND_NO, DBTOI_CD, DBTOI_NO, DBKIGEN, DBTOI_ID, DBTOIEND_NO2 As String
        Dim RTN As Boolean
        Dim SQL_STR As String
        Dim i As Integer
        Dim sArrParamName() As String
        Dim sArrParam() As String

        '必須入力チェック
        If ue_preupdate() = False Then Return False

        '更新処理
        For i = 0 To fps_list.RowCount - 1

            Try
                ' The selection cannot change during the loop, so either the first row fails and
                ' nothing is written, or every row uses the same carrier code.
                GyosyaCD = ListGyosya(cbo_gyosya.SelectedIndex)
            Catch ex As Exception
                MessageBox.Show("運送業者を選択してください。")
                cbo_gyosya.Select()
                Return False
            End Try


            If Not IsNothing(fps_list.Cells(i, 6).Value) Then
                Syubetsu = fps_list.Cells(i, 6).Value.ToString
            Else
                Syubetsu = Nothing
            End If

            If fps_list.Cells(i, 1).Value = Nothing Then
                DBTOI_CD = Nothing
            Else
                DBTOI_CD = fps_list.Cells(i, 1).Value.ToString
            End If

            ' The start saved is hidden column 8, which holds the form built by SetToiawase, not
            ' necessarily the text typed in column 2.
            DBTOISTART_CD = BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Str)
            DBTOIEND_NO = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str)
            DBTOI_NO = BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Str)


            If fps_list.Cells(i, 10).Value = Nothing Then
                DBTOI_CD2 = Nothing
            Else
                DBTOI_CD2 = fps_list.Cells(i, 10).Value.ToString
            End If

            DBTOISTART_NO2 = BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str)
            DBTOIEND_NO2 = BlankCheckValue(fps_list.Cells(i, 12).Value, TypeS.Str)


            If fps_list.Cells(i, 5).Value = Nothing Then
                DBKIGEN = Nothing
            Else
                ' The expiry is sent as yyyy/MM/dd text; ue_preupdate has already confirmed that
                ' it converts to a date.
                DBKIGEN = Convert.ToDateTime(fps_list.Cells(i, 5).Value).ToString("yyyy/MM/dd")
            End If

            DBTOI_ID = BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str)

            ' Indexes 0 to 12 are filled below in the same order as the ? placeholders appear in
            ' SQL_STR: the ten SET values first, then company, carrier and type for the WHERE
            ' clause.
            sArrParamName = New String() {"", "", "", "", "", "", "", "", "", "", "", "", ""}
            sArrParam = New String() {"", "", "", "", "", "", "", "", "", "", "", "", ""}

            '更新FLGによって更新するか決定
            If fps_list.Cells(i, 7).Value = 1 Then

                SQL_STR = " Update m_ctrl_toiawase Set "

                SQL_STR &= " toiawase_s = ?, "
                SQL_STR &= " toiawase_e = ?, "
                SQL_STR &= " toiawase = ?, "
                SQL_STR &= " wariatesu = ?, "
                SQL_STR &= " riyokigen = ?, "
                SQL_STR &= " koshin_dt = ? , toi_id = ?,"
                SQL_STR &= " toiawase_s1 = ?, "
                SQL_STR &= " toiawase_e1 = ?, "
                SQL_STR &= " wariatesu1 = ? "

                SQL_STR &= " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"

                sArrParamName(0) = "@toiawase_s"
                sArrParam(0) = DBTOISTART_CD
                sArrParamName(1) = "@toiawase_e"
                sArrParam(1) = DBTOIEND_NO
                sArrParamName(2) = "@toiawase"
                sArrParam(2) = DBTOI_NO
                sArrParamName(3) = "@wariatesu"
                sArrParam(3) = DBTOI_CD
                sArrParamName(4) = "@riyokigen"
                sArrParam(4) = DBKIGEN
                sArrParamName(5) = "@koshin_dt"
                ' koshin_dt is the local time of this save.
                sArrParam(5) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                sArrParamName(6) = "@toi_id"
                sArrParam(6) = DBTOI_ID

                sArrParamName(7) = "@toiawase_s1"
                sArrParam(7) = DBTOISTART_NO2
                sArrParamName(8) = "@toiawase_e1"
                sArrParam(8) = DBTOIEND_NO2

                sArrParamName(9) = "@wariatesu1"
                sArrParam(9) = DBTOI_CD2

                sArrParamName(10) = "@company_cd"
                sArrParam(10) = Mod_variable.ClsGloval.gs_company
                sArrParamName(11) = "@gyosya_cd"
                sArrParam(11) = GyosyaCD
                sArrParamName(12) = "@syubetu"
                sArrParam(12) = Syubetsu

                'ＳＱＬ文を実行する
                RTN = ParmExecute(SQL_STR, sArrParamName, sArrParam, True)
                ' Returning here leaves this row's flag at 1 and mod_flg True, so closing the form
                ' prompts again.
                If RTN = False Then Return False

                ' After a successful write, the visible start takes the saved form from column 8,
                ' including any check digit SetToiawase appended.
                fps_list.Cells(i, 2).Value = fps_list.Cells(i, 8).Value

            End If

            '更新FLGを初期化
            fps_list.Cells(i, 7).Value = 0

        Next

        ' Reached only when every flagged row was written.
        mod_flg = False
        sWaitTime(1000, "保存しました")

        Return True

    End Function

    ''' <summary>
    ''' Removes the Enter action from the spread's input map that applies while a child of the
    ''' spread, such as the cell editor, has focus, so fp_list_KeyDown alone decides where Enter
    ''' moves.
    ''' </summary>
    Private Sub EnterKeyOff()
        'エンターキーを殺す
        Dim im As New FarPoint.Win.Spread.InputMap
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    '*******************************************************
    '
    '
    '   機能   : セルがクリックされた時、通常時処理
    '   引数   : sender = object
    '            e      = CellClickEventArgs 
    '   戻り値 : なし
    '
    '   備考   :
    '*******************************************************
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '行ヘッダーはNGとする
        If e.RowHeader = True Then Exit Sub

        '列ヘッダーはNGとする
        If e.ColumnHeader = True Then Exit Sub

        'クリックされた行をアクティブにする
        fps_list.ActiveRowIndex = e.Row

    End Sub

    ''' <summary>
    ''' Enter ends editing and moves right along the row up to column_maxNo, then to column 1 of the
    ''' next row; on the last row at column_maxNo it stays put. When the target cell is locked the
    ''' handler calls itself to move again, so from column 2 Enter passes the locked columns 3 and 4
    ''' and lands on column 5.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Dim row As Integer
        Dim col As Integer

        Select Case e.KeyData

            ' KeyData includes the modifier keys, so only a bare Enter is handled.
            Case Keys.Enter

                ' Ending edit mode raises EditModeOff, which records the change and detaches this
                ' handler from the editor before the active cell moves.
                Me.fp_list.EditMode = False

                'エンタキーの時、スプレッドの操作で項目の移動を行う
                row = fps_list.ActiveRowIndex
                col = fps_list.ActiveColumnIndex

                If row = fps_list.RowCount - 1 And col = column_maxNo Then
                    '移動なし
                ElseIf col = column_maxNo Then
                    row = row + 1
                    col = 1
                Else
                    col = col + 1
                End If

                '現在行／列の移動
                fps_list.SetActiveCell(row, col)

                'ロックされている場合、保護解除となるまでエンタキーを押し続ける
                If fps_list.Cells(row, col).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Runs when a cell edit ends. For columns 1, 2, 5, 10 and 11 it compares the new value with
    ''' OriginalVal; if they differ, it sets the row's update flag in column 7 and sets mod_flg.
    ''' Count and start edits also clear or recompute the cells that depend on them, and columns 3
    ''' and 4 do nothing.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        'EnterKeyが押されたときのイベントハンドラを削除する
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf Me.fp_list_KeyDown

        '現在の位置を取得
        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 1

                    '変更されている場合、更新フラグをたてる
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        fps_list.Cells(.ActiveRowIndex, 7).Value = 1
                        mod_flg = True

                        '空の場合、他の項目も空とする
                        If BlankCheckValue(fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value, TypeS.Num) = 0 Then
                            fps_list.Cells(.ActiveRowIndex, 3).ResetValue()
                            fps_list.Cells(.ActiveRowIndex, 4).ResetValue()
                        Else
                            SetToiawase(.ActiveRowIndex)
                        End If

                    End If

                Case 2

                    '変更されている場合、更新フラグをたてる
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        fps_list.Cells(.ActiveRowIndex, 7).Value = 1
                        mod_flg = True

                        '空の場合、他の項目も空とする
                        If BlankCheckValue(fps_list.Cells(.ActiveRowIndex, 2).Value, TypeS.Str) = "" Then
                            fps_list.Cells(.ActiveRowIndex, 3).ResetValue()
                            fps_list.Cells(.ActiveRowIndex, 4).ResetValue()
                            fps_list.Cells(.ActiveRowIndex, 8).ResetValue()
                        Else
                            Dim tmp As String
                            tmp = fps_list.Cells(.ActiveRowIndex, 2).Value
                            ' Hyphens are accepted as separators and removed before the length and
                            ' number checks; "1234-5678-901" becomes "12345678901", which has 11
                            ' digits and passes.
                            If tmp.Contains("-") = True Then
                                tmp = tmp.Replace("-", "")
                            End If

                            ' Ten digits or fewer are rejected and the cell is emptied; the update
                            ' flag set above stays at 1.
                            If tmp.Length <= 10 Then
                                MessageBox.Show("開始番号は11桁以上で入力してください。")
                                fps_list.Cells(.ActiveRowIndex, 2).ResetValue()
                                Exit Sub
                            Else
                                Try
                                    ' The conversion only tests that the text is a whole number
                                    ' within Int64; the converted value is not used.
                                    Dim tmp2 As Int64 = Convert.ToInt64(tmp)
                                Catch ex As Exception
                                    MessageBox.Show("開始番号の入力に誤りがあります。" & vbCrLf & "確認して入力し直してください")
                                    fps_list.Cells(.ActiveRowIndex, 2).ResetValue()
                                    Exit Sub
                                End Try
                            End If
                            ' Column 1 supplies the count; with no count, SetToiawase leaves the
                            ' derived cells alone.
                            SetToiawase(.ActiveRowIndex)
                        End If

                    End If

                Case 5

                    '変更されている場合、更新フラグをたてる
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        ' An expiry edit only marks the row; no other cell depends on it.
                        fps_list.Cells(.ActiveRowIndex, 7).Value = 1
                        mod_flg = True
                    End If

                Case 10


                    '変更されている場合、更新フラグをたてる
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        fps_list.Cells(.ActiveRowIndex, 7).Value = 1
                        mod_flg = True

                        '空の場合、他の項目も空とする
                        If BlankCheckValue(fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value, TypeS.Num) = 0 Then
                            fps_list.Cells(.ActiveRowIndex, 11).ResetValue()
                            fps_list.Cells(.ActiveRowIndex, 12).ResetValue()
                        Else
                            SetToiawase2(.ActiveRowIndex)
                        End If

                    End If

                Case 11

                    '変更されている場合、更新フラグをたてる
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        fps_list.Cells(.ActiveRowIndex, 7).Value = 1
                        mod_flg = True

                        '空の場合、他の項目も空とする
                        If BlankCheckValue(fps_list.Cells(.ActiveRowIndex, 11).Value, TypeS.Str) = "" Then
                            fps_list.Cells(.ActiveRowIndex, 12).ResetValue()
                        Else
                            Dim tmp As String
                            tmp = fps_list.Cells(.ActiveRowIndex, 11).Value
                            If tmp.Contains("-") = True Then
                                tmp = tmp.Replace("-", "")
                            End If

                            If tmp.Length <= 10 Then
                                MessageBox.Show("開始番号は11桁以上で入力してください。")
                                fps_list.Cells(.ActiveRowIndex, 11).ResetValue()
                                Exit Sub
                            Else
                                Try
                                    Dim tmp2 As Int64 = Convert.ToInt64(tmp)
                                Catch ex As Exception
                                    MessageBox.Show("開始番号の入力に誤りがあります。" & vbCrLf & "確認して入力し直してください")
                                    fps_list.Cells(.ActiveRowIndex, 11).ResetValue()
                                    Exit Sub
                                End Try
                            End If
                            ' SetToiawase2 writes the start, with any added check digit, back into
                            ' column 11 itself.
                            SetToiawase2(.ActiveRowIndex)
                        End If

                    End If

                Case 3


                Case 4

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Runs when a cell edit starts. It routes the editor's key presses to fp_list_KeyDown so Enter
    ''' navigation works while typing. For the editable columns 1, 2, 5, 10 and 11 it also disables
    ''' the IME and records the starting value in OriginalVal.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        'EnterKeyが押されたときのイベントハンドラを追加する
        AddHandler fp_list.EditingControl.KeyDown, AddressOf Me.fp_list_KeyDown

        '現在の位置を取得
        With fp_list.ActiveSheet

            Select Case .ActiveColumnIndex

                Case 1, 2, 5, 10, 11

                    ' With the IME disabled, counts, numbers and dates are typed without IME
                    ' conversion.
                    fp_list.EditingControl.ImeMode = ImeMode.Disable

                    OriginalVal = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value


                Case 3


                Case 4

            End Select

        End With

    End Sub

    '*******************************************************
    '
    '
    '   機能   : 運送業者コンボボックスを読み込む
    '   引数   : なし
    '   戻り値 : なし
    '
    '   備考   :
    '*******************************************************
    Private Sub GetGyosya()

        Dim tmpDs As DataSet
        Dim SQL_STR As String
        Dim RTN As Boolean

        '初期化
        tmpDs = New DataSet
        cbo_gyosya.Items.Clear()

        'ＳＱＬ文の作成
        SQL_STR = "SELECT m_gyosya.gyosya_cd, m_gyosya.gyosya_name FROM m_gyosya " & vbCrLf
        ' Only carriers 1 and 10 are listed, in code order.
        SQL_STR &= "WHERE m_gyosya.gyosya_cd IN (1, 10) " & vbCrLf
        SQL_STR &= "ORDER BY m_gyosya.gyosya_cd"

        'クエリを実行
        RTN = MySqlSelect(SQL_STR, tmpDs, True)
        If RTN = False Then Exit Sub

        Dim i As Integer = 0


        ' Setting SelectedIndex to 0 after the loop raises SelectedIndexChanged, which loads the
        ' grid for the first carrier; with no carrier rows, the combo and the grid stay empty.
        If tmpDs.Tables(0).Rows.Count > 0 Then

            For Each dRow As DataRow In tmpDs.Tables(0).Rows

                ' Code and name are added together, so a list index always matches the combo
                ' index.
                ListGyosya.Add(BlankCheckValue(dRow("gyosya_cd"), TypeS.Str))
                cbo_gyosya.Items.Add(BlankCheckValue(dRow("gyosya_name"), TypeS.Str))

            Next

            '初期値を設定
            cbo_gyosya.SelectedIndex = 0

        End If


    End Sub

    ''' <summary>
    ''' Maps a shipment type code to the label shown in column 0; codes other than 1, 2, 6, 7, 8, 9
    ''' and 99 give an empty string.
    ''' </summary>
    Private Function GetSyubetu(syubetu As String) As String

        Dim Ret As String
        Ret = ""

        Select Case syubetu
            Case "1"
                Ret = "発払い"
            Case "2"
                Ret = "コレクト"
            Case "6"
                Ret = "代引きまとめ"
            Case "7"
                Ret = "ゆうパケット"
            Case "8"
                Ret = "着払い"
            Case "9"
                Ret = "タイムサービス"
            Case "99"
                Ret = "専用番号(発払い)"
            Case Else

        End Select

        Return Ret

    End Function

    Private Sub cbo_gyosya_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_gyosya.SelectedIndexChanged
        ' Every selection change, including the one made by GetGyosya during load, reloads the
        ' grid.
        ue_query()
    End Sub

    ''' <summary>
    ''' Derives a row's hidden start (column 8), end (column 3) and current number (column 4) from
    ''' the count in column 1 and the start in column 2. An 11-digit start gets a check digit from
    ''' Cls_CheckDigit for the carrier. The end is the start's first 11 digits plus the count minus
    ''' 1, followed by its own check digit. For example, start 12345678901 with count 3 gives the
    ''' end 12345678903 plus its check digit.
    ''' </summary>
    Private Sub SetToiawase(ByVal row As Integer)

        Dim Gyosya As String
        Dim param As Decimal
        Dim Cls_Chk As New Cls_CheckDigit
        Gyosya = ListGyosya(cbo_gyosya.SelectedIndex)
        Dim wariate As Long

        If fps_list.Cells(row, 1).Value = Nothing Then
            Cls_Chk.Dispose()
            Exit Sub
        Else
            param = Convert.ToDecimal(fps_list.Cells(row, 1).Value)

            If fps_list.Cells(row, 2).Value = Nothing Then
                Cls_Chk.Dispose()
                Exit Sub
            Else
                Dim neworigin As String = fps_list.Cells(row, 2).Value.ToString.Replace("-", "")

                ' A start longer than 11 digits is kept as entered, with no digit appended.
                If neworigin.Length = 11 Then
                    neworigin &= Cls_Chk.checkdigit(Gyosya, neworigin)
                End If

                fps_list.Cells(row, 8).Value = neworigin

                ' Only the first 11 digits form the numeric base used to count up to the end.
                If neworigin.Length >= 11 Then
                    neworigin = neworigin.Substring(0, 11)
                End If

                wariate = Convert.ToInt64(neworigin)

                Dim value As String = ""

                ' With a count of 1, the end equals the start including its check digit.
                If param = 1 Then
                    value = fps_list.Cells(row, 8).Value
                Else
                    Dim ct As Integer = Convert.ToInt32(param - 1)
                    ' Each pass overwrites value, so after the loop it holds the number for i =
                    ' count - 1, the last number of the block; a count of 2 gives one pass, start
                    ' + 1.
                    For i As Integer = 1 To ct

                        value = (wariate + i).ToString & Cls_Chk.checkdigit(Gyosya, (wariate + i).ToString)
                    Next

                End If

                fps_list.Cells(row, 3).Value = value

                ' The current number defaults to the start. An existing current number is kept
                ' only if it lies between the first 11 digits of the start and of the end,
                ' compared as text rather than as numbers.
                If fps_list.Cells(row, 4).Value = Nothing Then
                    fps_list.Cells(row, 4).Value = fps_list.Cells(row, 8).Value
                Else
                    Dim target As String = fps_list.Cells(row, 4).Value

                    If target < fps_list.Cells(row, 8).Value.ToString.Substring(0, 11) OrElse target > fps_list.Cells(row, 3).Value.ToString.Substring(0, 11) Then
                        fps_list.Cells(row, 4).Value = fps_list.Cells(row, 8).Value
                    End If
                End If

            End If

        End If

        Cls_Chk.Dispose()

    End Sub

    ''' <summary>
    ''' Same derivation for the second block, with the count in column 10 and the start in column
    ''' 11. The start, with any added check digit, is written back into column 11 itself rather than
    ''' into a hidden copy, and there is no current number to adjust.
    ''' </summary>
    Private Sub SetToiawase2(ByVal row As Integer)

        Dim Gyosya As String
        Dim param As Decimal
        Dim Cls_Chk As New Cls_CheckDigit

        Gyosya = ListGyosya(cbo_gyosya.SelectedIndex)

        If fps_list.Cells(row, 10).Value = Nothing Then
            Cls_Chk.Dispose()
            Exit Sub
        Else
            param = Convert.ToDecimal(fps_list.Cells(row, 10).Value)

            If fps_list.Cells(row, 11).Value = Nothing Then
                Cls_Chk.Dispose()
                Exit Sub
            Else

                Dim neworigin As String = fps_list.Cells(row, 11).Value.ToString.Replace("-", "")

                If neworigin.Length = 11 Then
                    neworigin &= Cls_Chk.checkdigit(Gyosya, neworigin)
                End If

                fps_list.Cells(row, 11).Value = neworigin


                If neworigin.Length >= 11 Then
                    neworigin = neworigin.Substring(0, 11)

                End If


                Dim wariate As Long
                wariate = Convert.ToInt64(neworigin)


                Dim value As String = ""

                If param = 1 Then
                    ' With a count of 1, the end is the start just stored in column 11.
                    value = fps_list.Cells(row, 11).Value
                Else
                    Dim ct As Integer = Convert.ToInt32(param - 1)
                    For i As Integer = 1 To ct

                        value = (wariate + i).ToString & Cls_Chk.checkdigit(Gyosya, (wariate + i).ToString)
                    Next

                End If

                fps_list.Cells(row, 12).Value = value


            End If

        End If

        Cls_Chk.Dispose()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Closing goes through FormClosing, which offers to save unsaved changes.
        Me.Close()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    ''' <summary>
    ''' Imports tracking-number blocks from a text file parsed by YpriTOINum.fFileReadAll. Each
    ''' parsed record is matched to the grid row whose hidden type code equals its TOI_Code. That
    ''' row receives the record's count, start and expiry, is flagged for update and is recomputed
    ''' by SetToiawase. The button is visible only for carrier 10.
    ''' </summary>
    Private Sub cb_import_Click(sender As Object, e As EventArgs) Handles cb_import.Click

        Dim ofd As New OpenFileDialog
        ofd.DefaultExt = "txt"
        ofd.Filter = "テキストファイル|*.txt"

        If ofd.ShowDialog = DialogResult.OK Then

            '読み込み後、updateを行う
            Dim tmpStruct(0) As YpriTOINum.TOIDATA
            Dim retVal As Boolean

            retVal = YpriTOINum.fFileReadAll(ofd.FileName, tmpStruct)

            If retVal = False Then
                MessageBox.Show("問合せ番号の解析に失敗しました。")
                Exit Sub
            End If

            For Each row As YpriTOINum.TOIDATA In tmpStruct

                For Ct As Integer = 0 To fps_list.RowCount - 1

                    If fps_list.Cells(Ct, 6).Value = row.TOI_Code Then
                        ' Types other than 1 need the user to confirm a separate arrangement with
                        ' the carrier; answering No skips this record and moves on to the next
                        ' one.
                        If row.TOI_Code <> "1" Then
                            If MessageBox.Show("ｺﾚｸﾄや代引きまとめ送金は、別途運送業者様とお手続きが必要となります。" & vbCrLf &
                                               "お手続きは完了していますか？", "確認",
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Question,
                                               MessageBoxDefaultButton.Button2) = DialogResult.No Then
                                Exit For
                            End If
                        End If
                        ' A record whose ID equals the row's stored toi_id is refused as already
                        ' imported; otherwise the new ID is stored in column 9.
                        If row.TOI_ID <> "" Then
                            If fps_list.Cells(Ct, 9).Value = row.TOI_ID Then
                                MessageBox.Show("既にこの問い合わせ番号は前回取り込みを行っているため、" & vbCrLf & "取り込むことはできません。別なファイルを指定してください。")
                                Exit For
                            End If
                            fps_list.Cells(Ct, 9).Value = row.TOI_ID
                        End If
                        ' The start is also compared on its first 11 characters only, the part
                        ' before the check digit, and a match is refused as already imported.
                        If BlankCheckValue(fps_list.Cells(Ct, 2).Value, TypeS.Str).ToString <> "" Then
                            If fps_list.Cells(Ct, 2).Value.ToString.Substring(0, 11) = row.TOI_NO.ToString.Substring(0, 11) Then
                                MessageBox.Show("既にこの問い合わせ番号は前回取り込みを行っているため、" & vbCrLf & "取り込むことはできません。別なファイルを指定してください。")
                                Exit For
                            End If
                        End If
                        fps_list.Cells(Ct, 1).Value = row.TOI_SURYO
                        fps_list.Cells(Ct, 2).Value = row.TOI_NO
                        fps_list.Cells(Ct, 5).Value = row.TOI_YUKOKIGEN '有効期限
                        ' The row is marked like a manual edit, so ue_update writes it and the
                        ' closing prompt offers saving.
                        fps_list.Cells(Ct, 7).Value = 1
                        mod_flg = True
                        SetToiawase(Ct)

                    End If

                Next

            Next

        End If

    End Sub
End Class
