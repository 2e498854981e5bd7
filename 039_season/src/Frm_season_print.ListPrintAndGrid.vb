' Runs the customer grid on the season print form and prints the customers picked in it.
' InitialSetup configures the grid and shared search state, and fills the document-type combo
' through CreateCombo and SetLabelInfo, where ListDentype stays index-aligned with cbo_dentype.
' cb_search_Click collects conditions into ClsGloval and reruns ue_query. Check columns 0–3 are
' set by click, Shift+click range, the on/off buttons or editing; EditModeOn/EditModeOff share
' OriginalVal to mark changed rows. ue_list_print copies the rows ticked in column 3 into
' w_cust_print inside one transaction, then opens the preview.
Option Explicit On
Imports cls.Cls_Hanyou
Imports cls.Cls_Sql
Imports cls.Cls_Win
Imports FarPoint.Win.Spread
Imports GrapeCity.Win.Input
Imports Microsoft.Office.Interop
Imports System.IO
Imports season.Mod_variable
Imports kihon.Mod_Enum
Imports cmn.Module1
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices

Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form

    '選択列の最大値を設定
    '選択色（文字）
    '選択色（背景）

    Private Sub ue_list_print()
        Dim sSql As String
        ' Three slots let the same arrays serve the one-parameter DELETE and the three-parameter
        ' INSERT; entries are listed in the order of the ? placeholders, which OleDb binds by
        ' position.
        Dim aryWhereName() As String = {"", "", ""}
        Dim aryWhereValue() As String = {"", "", ""}

        ' An empty grid stops here, before the progress form or a connection is created.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("抽出データはありません。")
            Exit Sub
        End If

        'プログレスバー処理 開始-------------------------------------------
        '------------------------------------------------------------------
        Dim w_form As New cmn.progressform
        Dim i As Integer
        ' The bar runs from 0 to RowCount - 1 so that the loop index w_r can be assigned to it
        ' directly.
        w_form.Pgbar.Maximum = fps_list.RowCount - 1
        w_form.Pgbar.Minimum = 0
        w_form.Is_syori = "データを作成中..."
        w_form.Show()
        w_form.Refresh()
        Application.DoEvents()

        Dim SqlCn As New OleDbConnection
        ' On a False return nothing has been opened yet, so only the connection object and
        ' progress form are released.
        If MSSSqlConnect(SqlCn, True) = False Then
            SqlCn.Dispose()
            w_form.Close()
            w_form.Dispose()
            Exit Sub
        End If

        Try
            SqlCn.Open()
        Catch f As Exception
            If SqlCn.State = ConnectionState.Open Then
                SqlCn.Close()
            End If
            'カーソル（マウスポインタ）を元に戻す
            Me.Cursor = Cursors.Default
            'エラーメッセージを表示する
            MessageBox.Show("接続に失敗しました。")
            SqlCn.Dispose()
            w_form.Close()
            w_form.Dispose()
            Exit Sub
        End Try

        ' The DELETE and every INSERT share this transaction; Commit runs only after the whole
        ' grid has been walked, and any exception rolls all of it back.
        Dim SqlTran As OleDbTransaction = SqlCn.BeginTransaction

        Try
            ' Clears this SQL login's earlier rows for the company, so the work table holds only
            ' this run's selection; SYSTEM_USER is evaluated by SQL Server, not by the client.
            sSql = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
            aryWhereName(0) = "@com"
            aryWhereValue(0) = ClsGloval.gs_company

            ' A False return leaves the Try here: Finally still closes the connection and the
            ' progress form, but Commit is not reached and no preview opens.
            If ParmExecuteTranSaction(sSql, aryWhereName, aryWhereValue, SqlCn, SqlTran, True) = False Then Exit Sub

            ' autoid numbers the inserted rows from 1 in grid order, e.g. if rows 0, 2 and 5 are
            ' ticked they get 1, 2 and 3.
            Dim w_autoid As Long = 1

            '================================================================================
            '========印刷データのＩＮＳＥＲＴ====================================
            '================================================================================
            For w_r As Integer = 0 To fps_list.RowCount - 1
                Dim w_cust As String

                ' Only the fourth check column (index 3) decides printing; the customer id comes
                ' from hidden column 22.
                If fps_list.Cells(w_r, 3).Value = True Then
                    w_cust = fps_list.Cells(w_r, 22).Value
                    sSql = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn,autoid ) " & vbCrLf
                    sSql += "Values ( SYSTEM_USER, ?, ?, '1', ? )"
                    aryWhereName(0) = "@Customer_id"
                    aryWhereValue(0) = w_cust.ToString
                    aryWhereName(1) = "@company_cd"
                    aryWhereValue(1) = ClsGloval.gs_company
                    aryWhereName(2) = "@autoid"
                    aryWhereValue(2) = w_autoid
                    w_autoid = w_autoid + 1

                    If ParmExecuteTranSaction(sSql, aryWhereName, aryWhereValue, SqlCn, SqlTran, True) = False Then Exit Sub
                End If

                'プログレスバー処理 更新------------------------------------------
                '-----------------------------------------------------------------
                w_form.Pgbar.Value = w_r
                ' The form is repainted only on every 20th row (0, 20, 40, …) so DoEvents does not
                ' slow the insert loop.
                If w_r Mod 20 = 0 Then
                    w_form.Refresh()
                    Application.DoEvents()
                End If
            Next

            SqlTran.Commit()
        Catch f As Exception
            SqlTran.Rollback()
            MessageBox.Show(f.Message)
            Exit Sub
        Finally
            ' Finally runs on commit, on rollback and on either early Exit Sub, so the connection
            ' and progress form are always released.
            If SqlCn.State = ConnectionState.Open Then
                SqlCn.Close()
            End If

            SqlCn.Dispose()

            'プログレスバー処理 終了-------------------------------------------
            '------------------------------------------------------------------
            w_form.Close()
            w_form.Dispose()
        End Try

        ' The preview is reached only after a successful Commit, because every failure path above
        ' exits first.
        Dim preview As New Frm_Preview

        preview.w_title = "抽出者リスト印刷"
        preview.list_name = "SelectedList"
        preview.ShowDialog()
        preview.Dispose()
    End Sub

    ''' <summary>
    ''' Maps Enter to no action in the map used while a cell is being edited, so Spread's own Enter
    ''' handling does not run and fp_list_KeyDown decides where the cursor goes.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim newInputMap As InputMap = New InputMap

        '編集モードで"InputMapMode.WhenAncestorOfFocused"を指定
        newInputMap = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)

        'InputMapMode.WhenAncestorOfFocusedのデフォルトから、Enterキー削除
        newInputMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Columns 0–3 are check columns, each with its own last-clicked anchor (il_lastclickedrow1–4);
    ''' column 4 is a button that opens the customer detail form.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim sheet As SheetView

        sheet = fp_list.ActiveSheet

        If sheet.ActiveColumnIndex = 0 Then   '一括選択列
            ' Shift+click ticks every row between the anchor and the clicked row, both ends
            ' included, in either direction; e.g. anchor 6 and click on row 2 ticks rows 6 down to
            ' 2.
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                If il_lastclickedrow1 > e.Row Then
                    For i As Long = il_lastclickedrow1 To e.Row Step -1
                        fps_list.Cells(CInt(i), 0).Value = True
                    Next

                Else
                    For i As Long = il_lastclickedrow1 To e.Row
                        fps_list.Cells(CInt(i), 0).Value = True
                    Next

                End If
            End If

            ' The anchor moves only when the clicked cell ends up ticked, so unticking a row keeps
            ' the previous anchor for the next Shift+click.
            If CBool(fps_list.Cells(e.Row, 0).Value) = True Then
                il_lastclickedrow1 = e.Row
            End If
        ElseIf sheet.ActiveColumnIndex = 1 Then   '一括選択列２
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                If il_lastclickedrow2 > e.Row Then
                    For i As Long = il_lastclickedrow2 To e.Row Step -1
                        fps_list.Cells(CInt(i), 1).Value = True
                    Next

                Else
                    For i As Long = il_lastclickedrow2 To e.Row
                        fps_list.Cells(CInt(i), 1).Value = True
                    Next

                End If
            End If

            If CBool(fps_list.Cells(e.Row, 1).Value) = True Then
                il_lastclickedrow2 = e.Row
            End If
        ElseIf sheet.ActiveColumnIndex = 2 Then   '一括選択列３
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                If il_lastclickedrow3 > e.Row Then
                    For i As Long = il_lastclickedrow3 To e.Row Step -1
                        fps_list.Cells(CInt(i), 2).Value = True
                    Next

                Else
                    For i As Long = il_lastclickedrow3 To e.Row
                        fps_list.Cells(CInt(i), 2).Value = True
                    Next

                End If
            End If

            If CBool(fps_list.Cells(e.Row, 2).Value) = True Then
                il_lastclickedrow3 = e.Row
            End If
        ElseIf sheet.ActiveColumnIndex = 3 Then   '一括選択列４
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                If il_lastclickedrow4 > e.Row Then
                    For i As Long = il_lastclickedrow4 To e.Row Step -1
                        fps_list.Cells(CInt(i), 3).Value = True
                    Next

                Else
                    For i As Long = il_lastclickedrow4 To e.Row
                        fps_list.Cells(CInt(i), 3).Value = True
                    Next

                End If
            End If

            If CBool(fps_list.Cells(e.Row, 3).Value) = True Then
                il_lastclickedrow4 = e.Row
            End If

            ' Only column 3 feeds the count label, so the other check columns do not refresh it
            ' here.
            SetSelectKensu()
        ElseIf sheet.ActiveColumnIndex = 4 Then   '顧客詳細ボタン
            ' The detail form is keyed by the hidden customer id in column 22 of the active row
            ' and opened in modify mode.
            selectrow = sheet.ActiveRowIndex
            Dim detailForm As New kihon.Frm_cust

            detailForm.SetValue(ClsGloval)

            detailForm.il_custid = fps_list.Cells(Me.selectrow, 22).Value
            detailForm.ParentFrm = kihon.EnumParentFrm.Tyumonsyo
            detailForm.CustKbn = kihon.EnumCustomerKbn.All
            detailForm.RowStatus = kihon.EnumRowStatus.ModifyRow
            ' ChangedCustomer is hooked before ShowDialog so it can react to edits made while the
            ' modal form is open.
            AddHandler detailForm.ChangedCustomer, AddressOf ChangedCustomer
            detailForm.ShowDialog()
            detailForm.Dispose()
        End If

        sheet = Nothing
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        ' Row-header clicks are ignored; Ctrl+right-click on a column header opens cms_header at
        ' the mouse position, and any other cell click makes that row active.
        If e.RowHeader = True Then
            Exit Sub
        End If

        If e.ColumnHeader = True Then
            If My.Computer.Keyboard.CtrlKeyDown = True Then
                If e.Button = MouseButtons.Right Then
                    cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If
        Else
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub

    ''' <summary>
    ''' Enter moves right, wrapping to column 0 of the next row after column_maxNo, and stays put on
    ''' the last cell of the last row; e.g. with column_maxNo = 4, Enter at (2, 4) goes to (3, 0).
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Dim w_row As Integer
        Dim w_colum As Integer

        Select Case e.KeyData
            Case Keys.Enter
                fp_list.EditMode = False

                w_row = fps_list.ActiveRowIndex
                w_colum = fps_list.ActiveColumnIndex

                If (w_row = fps_list.RowCount - 1) And (w_colum = column_maxNo) Then
                    '最終行・最終列
                ElseIf w_colum = column_maxNo Then
                    '最終列
                    w_row = w_row + 1
                    w_colum = 0
                Else
                    w_colum = w_colum + 1
                End If
                fps_list.SetActiveCell(w_row, w_colum)

                ' Landing on a locked cell calls the handler again with the same key, so the
                ' cursor keeps stepping until it reaches an unlocked cell.
                If fps_list.Cells(w_row, w_colum).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Removes the KeyDown hook added in fp_list_EditModeOn, so Enter is handled by the editing
    ''' control only while editing.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        Dim ChkEvent As KeyEventHandler
        Dim sheet As SheetView

        ChkEvent = AddressOf fp_list_KeyDown
        RemoveHandler fp_list.EditingControl.KeyDown, ChkEvent

        sheet = fp_list.ActiveSheet
        Select Case sheet.ActiveColumnIndex
            Case 0, 1, 2, 3     '一括選択
                ' Compares against the value saved when editing began; any change to a check cell
                ' sets hidden column 23 to 1 for that row.
                If OriginalVal <> fps_list.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value Then
                    fps_list.Cells(sheet.ActiveRowIndex, 23).Value = 1
                End If
        End Select

        sheet = Nothing
    End Sub

    ''' <summary>
    ''' Hooks fp_list_KeyDown to the editing control so that Enter pressed during editing also moves
    ''' the cursor.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        Dim ChkEvent As KeyEventHandler
        Dim sheet As SheetView

        ChkEvent = AddressOf fp_list_KeyDown
        AddHandler fp_list.EditingControl.KeyDown, ChkEvent

        sheet = fp_list.ActiveSheet
        Select Case sheet.ActiveColumnIndex
            Case 0, 1, 2, 3    '一括選択
                ' Saves the check cell's value before editing so that fp_list_EditModeOff can tell
                ' whether it changed.
                OriginalVal = fps_list.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value
        End Select

        sheet = Nothing
    End Sub

    ''' <summary>
    ''' Loads the company's priority codes and names into parallel lists and turns column 19 into a
    ''' combo over them.
    ''' </summary>
    Private Sub GetPriority()
        Dim sSql As String

        Dim mydataset As New DataSet
        '優待券取得
        sSql = "Select priority_cd, priority_name From m_priority " & vbCrLf
        ' Single quotes in the company code are doubled because the value is concatenated into the
        ' SQL text.
        sSql = sSql & "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        sSql = sSql & "Order By priority_cd"

        If MySqlSelect(sSql, mydataset, True) = False Then
            Exit Sub
        End If

        ' A blank first entry in both lists gives the combo an empty choice at index 0, before the
        ' database rows.
        ListPriority.Add("")
        ListPriority_Name.Add("")

        Dim i As Integer = 0
        If mydataset.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In mydataset.Tables(0).Rows()
                ListPriority.Add(BlankCheckValue(r.Item("priority_cd"), TypeS.Str))
                ListPriority_Name.Add(BlankCheckValue(r.Item("priority_name"), TypeS.Str))
            Next
        End If

        Dim combo1 As New CellType.ComboBoxCellType
        ' With EditorValue set to ItemData, the cell stores the priority code while the list shows
        ' the names, because ItemData and Items are filled from the index-aligned lists.
        combo1.EditorValue = CellType.EditorValue.ItemData
        combo1.ItemData = ListPriority.ToArray()
        combo1.Items = ListPriority_Name.ToArray
        combo1.ListWidth = 250

        fps_list.Columns(19).CellType = combo1
    End Sub

    ''' <summary>
    ''' Prepares the form before the first search: title, visibility by unit and menu, reset search
    ''' conditions, grid styling and locks, and the two combos.
    ''' </summary>
    Private Sub InitialSetup()
        Dim work As String = "0"

        Me.Text = w_title

        ' The cb_hanpu button is shown only when the unit's Etc flag is set.
        If ClsGloval.ClsUnit.Etc = True Then
            cb_hanpu.Visible = True
        Else
            cb_hanpu.Visible = False
        End If

        'ラジオボタン
        ClsGloval.rb_custkbn = "1"         '顧客
        ClsGloval.gs_data = ""
        ClsGloval.dt_kbn = "0"      '支払日基準
        ClsGloval.syo_kbn = "0"     '領収日基準
        ClsGloval.ukes = Nothing
        ClsGloval.ukee = Nothing
        ClsGloval.kaisu = 0
        ClsGloval.kingaku = 0
        ClsGloval.beforyear = 0
        ClsGloval.gskbn = Nothing

        ClsGloval.syohin_cd.Clear()   '商品コード
        ClsGloval.hinsyu_cd.Clear()   '品種コード
        ClsGloval.cust_bunrui.Clear()

        ClsGloval.tag1 = "0"
        ClsGloval.tag2 = "0"
        ClsGloval.tag3 = "0"
        ClsGloval.gs_falmily = False

        ClsGloval.cust_bunrui2.Clear()   '分類2(顧客)

        ' The searchflg setting picks the default search condition: "0"–"3" map to rb_joken
        ' "1"–"4", and any other value falls back to "1".
        GetIniFile("TYUMONSYO", "searchflg", work)

        Select Case work
            Case "0"
                ClsGloval.rb_joken = "1"
            Case "1"
                ClsGloval.rb_joken = "2"
            Case "2"
                ClsGloval.rb_joken = "3"
            Case "3"
                ClsGloval.rb_joken = "4"
            Case Else
                ClsGloval.rb_joken = "1"
        End Select

        'グリッドの選択した色を設定する
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' SelectionColors applies the configured colours to the whole selection, not only the
        ' active cell.
        fps_list.SelectionStyle = SelectionStyles.SelectionColors   '選択した色を全体に適用
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()

        ' Columns 5–21 are read-only data; the editable columns left are the check columns 0–3 and
        ' the button column 4, while 22–24 stay hidden.
        For i As Integer = 5 To 21
            fps_list.Columns(i).Locked = True   'データ列はロックをかける
        Next
        fps_list.Columns(22).Visible = False
        fps_list.Columns(23).Visible = False
        fps_list.Columns(24).Visible = False

        cb_print_taisyo.Visible = True

        CreateCombo()

        GetPriority()

        ' For every menu except Hagaki, the base condition limits customers to send_flg = '1';
        ' cb_search_Click replaces it with the dialog's condition later.
        If MenuKbn <> EnumMenuKbn.Hagaki Then
            is_addwhere = "and ( Customer.send_flg = '1' ) "
        End If

        If MenuKbn <> EnumMenuKbn.Tyumonsyo Then
            cb_kobetu_print.Visible = False
        End If

        ' For the two list menus dm_eject is forced on and hidden, so the user cannot turn it off.
        If MenuKbn = EnumMenuKbn.CustMeibo OrElse MenuKbn = EnumMenuKbn.SyohinMeibo Then
            dm_eject.Checked = True
            dm_eject.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills cbo_dentype with display names and ListDentype with the matching codes in the same
    ''' order, so a combo index is also a ListDentype index.
    ''' </summary>
    Private Sub CreateCombo()
        Dim msSearch As String = ""
        Dim msSearch_tandoku As String = ""

        Dim mydataset As New DataSet

        '単独
        msSearch = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        ' Base query shared by every lookup below: only types with hyoji_flg = '1' for the current
        ' company, with quotes in the company code doubled.
        msSearch += "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf

        ' The Hagaki menu offers the database types, then the XML labels, then a fixed free-layout
        ' entry; every other menu mixes fixed entries with two database lookups.
        If MenuKbn = EnumMenuKbn.Hagaki Then
            msSearch_tandoku = msSearch + "AND ( dentype in ( '52', '53', '54', '97', '98', '142' ) ) ORDER BY sort_no"

            If MySqlSelect(msSearch_tandoku, mydataset, True) = False Then
                Exit Sub
            End If

            If mydataset.Tables(0).Rows.Count > 0 Then
                For Each r As DataRow In mydataset.Tables(0).Rows()
                    ListDentype.Add(BlankCheckValue(r.Item("dentype"), TypeS.Str))
                    cbo_dentype.Items.Add(BlankCheckValue(r.Item("denname"), TypeS.Str))
                Next
            End If

            ' Labels are added right after the database types, so their positions depend on how
            ' many database rows were returned.
            SetLabelInfo()

            ListDentype.Add("980")
            cbo_dentype.Items.Add("はがき・封筒(フリーレイアウト)")
        Else
            msSearch_tandoku = msSearch + "AND ( dentype in ( '998' ) ) "

            If MySqlSelect(msSearch_tandoku, mydataset, True) = False Then
                Exit Sub
            End If

            If mydataset.Tables(0).Rows.Count > 0 Then
                For Each r As DataRow In mydataset.Tables(0).Rows()
                    ListDentype.Add(BlankCheckValue(r.Item("dentype"), TypeS.Str))
                    cbo_dentype.Items.Add(BlankCheckValue(r.Item("denname"), TypeS.Str))
                Next
            End If

            ' The customised order form is offered only when prilato.dll sits next to the
            ' executable.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\prilato.dll") = True Then
                ListDentype.Add("983")
                cbo_dentype.Items.Add("カスタマイズ注文書")
            End If

            ListDentype.Add("997")
            cbo_dentype.Items.Add("注文書横(備考欄)")

            ' This entry is added only when DraretorFlg is True, which shifts the position of
            ' every entry after it.
            If DraretorFlg = True Then
                ListDentype.Add("988")
                cbo_dentype.Items.Add("オリジナル注文書")
            End If

            ListDentype.Add("990")
            cbo_dentype.Items.Add("注文書縦")

            ListDentype.Add("987")
            cbo_dentype.Items.Add("注文書縦(窓あき封筒)")

            ListDentype.Add("985")
            cbo_dentype.Items.Add("注文書縦(窓あき封筒-7明細)")

            ListDentype.Add("981")
            cbo_dentype.Items.Add("注文書(フリーレイアウト)")

            ListDentype.Add("994")
            cbo_dentype.Items.Add("注文書縦(履歴形式)")

            ListDentype.Add("989")
            cbo_dentype.Items.Add("白紙注文書横(詳細記入欄)")

            ListDentype.Add("996")
            cbo_dentype.Items.Add("白紙注文書横(備考欄)")

            ListDentype.Add("991")
            cbo_dentype.Items.Add("白紙注文書縦")

            ListDentype.Add("986")
            cbo_dentype.Items.Add("白紙注文書縦(窓あき封筒)")

            ListDentype.Add("984")
            cbo_dentype.Items.Add("白紙注文書縦(窓あき封筒-7明細)")

            ' The second database lookup places these types after the fixed order-form entries and
            ' before the fixed list entries.
            msSearch_tandoku = msSearch + "AND ( dentype in ( '51', '187' ) )"

            If MySqlSelect(msSearch_tandoku, mydataset, True) = False Then
                Exit Sub
            End If

            If mydataset.Tables(0).Rows.Count > 0 Then
                For Each r As DataRow In mydataset.Tables(0).Rows()
                    ListDentype.Add(BlankCheckValue(r.Item("dentype"), TypeS.Str))
                    cbo_dentype.Items.Add(BlankCheckValue(r.Item("denname"), TypeS.Str))
                Next
            End If


            ListDentype.Add("995")
            cbo_dentype.Items.Add("お客様名簿(改ページあり)")

            ListDentype.Add("992")
            cbo_dentype.Items.Add("お客様名簿(改ページなし)")

            ListDentype.Add("979")
            cbo_dentype.Items.Add("お客様名簿2(改ページあり)")

            ListDentype.Add("978")
            cbo_dentype.Items.Add("お客様名簿2(改ページなし)")

            ListDentype.Add("982")
            cbo_dentype.Items.Add("お客様名簿(連続紙用 10×11)")

            ListDentype.Add("993")
            cbo_dentype.Items.Add("購入商品名簿")
        End If

        'メニューによってコンボの初期表示を切替え
        Select Case Me.MenuKbn
            ' IndexOf works because the two lists are aligned; if the menu's code was not loaded
            ' (e.g. "51" absent from the database), IndexOf returns -1 and the combo shows no
            ' selection.
            Case EnumMenuKbn.Tyumonsyo
                cbo_dentype.SelectedIndex = ListDentype.IndexOf("998")
            Case EnumMenuKbn.Hagaki
                cbo_dentype.SelectedIndex = ListDentype.IndexOf("52")
            Case EnumMenuKbn.Toriatukai
                cbo_dentype.SelectedIndex = ListDentype.IndexOf("51")
            Case EnumMenuKbn.CustMeibo
                cbo_dentype.SelectedIndex = ListDentype.IndexOf("995")
            Case EnumMenuKbn.SyohinMeibo
                cbo_dentype.SelectedIndex = ListDentype.IndexOf("993")
        End Select
    End Sub

    ''' <summary>
    ''' Reads LabelInfo.xml beside the executable and adds one combo entry per label, coded "L1",
    ''' "L2", … in file order, to both ListLabel and ListDentype.
    ''' </summary>
    Private Sub SetLabelInfo()
        Dim listLabelInfoPath As String
        Try
            listLabelInfoPath = My.Application.Info.DirectoryPath + "\LabelInfo.xml"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        ' The serializer expects an array of LabelInfo at the root, and the result is kept in
        ' loadClasses for later use.
        Dim serializer As XmlSerializer = New XmlSerializer(GetType(LabelInfo()))
        'ファイルを開く
        Dim fs As FileStream = New FileStream(listLabelInfoPath, FileMode.Open)
        Try
            loadClasses = CType(serializer.Deserialize(fs), LabelInfo())
            Dim intLabelCount As Integer = 1

            ' The counter starts at 1 for each call, e.g. a file with two labels yields codes L1
            ' and L2 named after their LabelName values.
            For Each labelInfo As LabelInfo In loadClasses
                ListLabel.Add("L" & intLabelCount.ToString)
                ListDentype.Add("L" & intLabelCount.ToString)
                cbo_dentype.Items.Add(labelInfo.LabelName)
                intLabelCount += 1
            Next
        Finally
            'ファイルを閉じる
            fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The chosen radio button picks the check column (tag1 → 0, tag2 → 1, tag3 → 2, otherwise 3),
    ''' and every row the filter has not hidden is ticked.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        Dim col As Integer

        If Me.rb_tag1.Checked = True Then
            col = 0
        ElseIf Me.rb_tag2.Checked = True Then
            col = 1
        ElseIf Me.rb_tag3.Checked = True Then
            col = 2
        Else
            col = 3
        End If

        With fp_list
            ' Layout is suspended so the grid does not redraw once per row while the loop runs.
            .SuspendLayout()

            For i As Integer = 0 To fps_list.RowCount - 1
                If fps_list.RowFilter.IsRowFilteredOut(i) = True Then
                    Continue For
                End If
                fps_list.Cells(i, col).Value = True
            Next

            SetSelectKensu()

            .ResumeLayout(True)
        End With
    End Sub
    ''' <summary>
    ''' Mirrors cb_on_Click but clears the chosen check column, again skipping rows hidden by the
    ''' filter.
    ''' </summary>
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        Dim col As Integer

        If Me.rb_tag1.Checked = True Then
            col = 0
        ElseIf Me.rb_tag2.Checked = True Then
            col = 1
        ElseIf Me.rb_tag3.Checked = True Then
            col = 2
        Else
            col = 3
        End If

        With fp_list
            .SuspendLayout()

            For i As Integer = 0 To fps_list.RowCount - 1
                If fps_list.RowFilter.IsRowFilteredOut(i) = True Then
                    Continue For
                End If
                fps_list.Cells(i, col).Value = False
            Next

            SetSelectKensu()

            .ResumeLayout(True)
        End With
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Me.ue_update()
    End Sub

    ''' <summary>
    ''' Shows "ticked/total" for column 3, adding the number of rows the filter lets through when
    ''' any column is filtered.
    ''' </summary>
    Private Sub SetSelectKensu()
        Dim i As Integer
        Dim div As Integer
        Dim blnFilter As Boolean

        div = 0
        ' Rows hidden by the filter are counted too, so the ticked figure covers the whole grid.
        For i = 0 To fps_list.RowCount - 1
            If CBool(fps_list.Cells(i, 3).Value) = True Then
                div = div + 1
            End If
        Next

        blnFilter = False
        For i = 0 To fps_list.ColumnCount - 1
            If fps_list.RowFilter.IsFiltered(i) Then
                blnFilter = True
                Exit For
            End If
        Next

        Try
            If blnFilter Then
                ' E.g. 5 ticked rows out of 120 with a filter that lets 30 through show "5/120(
                ' フィルター件数 30件 )".
                lbl_kensu.Text = div.ToString + "/" + Me.fps_list.RowCount.ToString + "( フィルター件数 " + fps_list.RowFilter.GetIntersectedFilteredInRows.Length.ToString + "件 )"
            Else
                lbl_kensu.Text = div.ToString + "/" + Me.fps_list.RowCount.ToString
            End If
        Catch ex As Exception
            ' If reading the filter count throws, the plain "ticked/total" form is shown instead.
            lbl_kensu.Text = div.ToString + "/" + Me.fps_list.RowCount.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Opens the narrowing dialog with the shared conditions and, on OK, takes its conditions back
    ''' and runs a new search.
    ''' </summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        If hanpu_mode = True Then
            If MessageBox.Show("頒布会の検索結果がクリアされますが、よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
            ' hanpu_mode is cleared once the user confirms, before the dialog opens, so it stays
            ' cleared even if the dialog is cancelled.
            hanpu_mode = False
        End If
        Dim wFrmId As New kihon.Frm_siborikomi With {
            .ParentFrm = kihon.EnumParentFrm.Tyumonsyo
        }

        '2019/08 メニューによって顧客絞込みの有無を切替え
        If Me.MenuKbn = EnumMenuKbn.Hagaki Then
            ' Customer narrowing in the dialog is enabled only for the Hagaki menu.
            wFrmId.CustEnabled = True
        Else
            wFrmId.CustEnabled = False
        End If

        ' プロパティ設定
        wFrmId.SetValue(ClsGloval)

        wFrmId.ShowDialog()

        ' Any result other than OK keeps the previous conditions and grid unchanged.
        If Not (wFrmId.DialogResult = DialogResult.OK) Then
            wFrmId.Dispose()
            Exit Sub
        End If

        ' Both the extra WHERE text and the whole condition object are taken from the dialog,
        ' replacing the values set in InitialSetup.
        is_addwhere = wFrmId.is_addwhere
        ClsGloval = wFrmId.GetValue

        wFrmId.Dispose()

        '検索
        hanpu_flg = False
        ' ue_query runs after hanpu_flg is reset, so the search runs as a normal search.
        Me.ue_query()

    End Sub

End Class
