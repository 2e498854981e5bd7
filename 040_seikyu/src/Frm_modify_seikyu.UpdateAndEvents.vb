' Handles saving, deleting and grid editing for a billing edit form. ue_update first calls
' ue_preupdate to validate and tidy the grid. It then runs every table write inside one OleDb
' transaction, rolls back at the first failing step, and afterwards reloads through ue_query and
' clears mod_flg. ue_delete removes the bill rows and unlinks order rows inside its own
' transaction. The grid events keep two pieces of change state: column 24 of each edited row is
' set to 1, and mod_flg is set for the whole form. maevalue is saved when a cell enters edit mode
' and compared when it leaves, to decide whether lookups or amounts must be recomputed.
Imports cls.Cls_TempBuyDt
Imports cls.Cls_Temp
Imports cls.Cls_TempNebiki
Imports cls.Cls_Seikyu
Imports cls.Cls_Buy
Imports cls.Cls_Nebiki
Imports cls.Cls_TempSeikyu
Imports cls.Cls_TempBuy
Imports cls.Cls_BuyDetail
Imports cls.Cls_SeikyuBiko
Imports cmn
Imports PremiumCmnForm
Imports GrapeCity.Win.Buttons
Imports print.Cls_printSet
Imports cls

Partial Public Class Frm_modify_seikyu
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "メンバー変数"
    ' グリッドの選択色
    ''更新前の値保持用変数 
#End Region

#Region "関数"

    ''' <summary>
    ''' Validates the grid before saving and deletes blank rows as a side effect, so ue_update only
    ''' sees rows that hold data. It returns False, after showing a message and moving to the
    ''' offending row or field, on the first problem it finds.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        ' An empty grid has nothing to save, so the save stops before any connection is opened.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        Dim RestoreFormatText As New ExTextBoxs.Cls_Cmn
        If txt_seikyu_dt.Text <> "" Then
            Dim check_dt As DateTime
            Try
                ' The converted value is used only to test the text. Any failure in the conversion
                ' or in the cast is caught and reported as a bad bill date. An empty date box
                ' skips this check.
                check_dt = CType(RestoreFormatText.RestoreFormatText(txt_seikyu_dt.Text, "yyyy/MM/dd", _
                                  ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10), DateTime)

            Catch ex As Exception
                MessageBox.Show("請求日の入力に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_seikyu_dt.Select()
                Return False
            End Try
        End If

        Dim i As Integer
        ' The loop runs from the last row up, so removing row i never shifts a row that has not
        ' been visited yet. Because later rows are removed first, i + 1 in the messages still
        ' matches the row number the user sees.
        For i = fps_list.RowCount - 1 To 0 Step -1
            '空行だった場合_削除
            If BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Str).ToString = "" And _
            BlankCheckValue(fps_list.Cells(i, 18).Value, TypeS.Str).ToString = "" Then
                ' A row is removed only when both column 4 and column 18 are empty. A row with a
                ' value in column 18 but none in column 4 is kept and rejected just below.
                fps_list.RemoveRows(i, 1)
            Else
                If BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Str).ToString = "" Then
                    MessageBox.Show((i + 1).ToString & "行目の商品が指定されていません。")
                    fps_list.ActiveRowIndex = i
                    Return False
                ElseIf BlankCheckValue(fps_list.Cells(i, 22).Value, TypeS.Str).ToString = "1" And _
                BlankCheckValue(fps_list.Cells(i, 23).Value, TypeS.Str).ToString = "1" Then
                    If BlankCheckValue(fps_list.Cells(i, 25).Value, TypeS.Str).ToString = "" Then
                        MessageBox.Show((i + 1).ToString & "行目の届け先が指定されていません。")
                        fps_list.ActiveRowIndex = i
                        Return False

                    End If
                End If
            End If
        Next i
        Return True
    End Function

    '削除
    Private Sub ue_delete()
        ' Deletes the current bill, identified by seikyuno and seikyuregdt, inside one
        ' transaction. Any failed statement rolls back all earlier ones.
        Dim sSQlstring As String = ""
        Dim Trance As OleDb.OleDbTransaction
        Dim Conn As New OleDb.OleDbConnection

        ' If MSSSqlConnect fails, the method leaves here without opening anything or changing the
        ' cursor.
        If MSSSqlConnect(Conn, True) = False Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Try
            Conn.Open()
        Catch ex As Exception
            If Conn.State = ConnectionState.Open Then Conn.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        ' Each statement below receives this same transaction, so the three deletes and two
        ' updates are committed or rolled back together.
        Trance = Conn.BeginTransaction

        Try
            ' The same three parameters are reused for all five statements. Their order must match
            ' the three ? placeholders: company, bill number, bill registration date.
            Dim sParm() As String = {"", "", ""}
            Dim sVal() As String = {"", "", ""}
            '*** 請求テーブル 削除処理 ***
            'パラメーター
            sParm(0) = "@company_cd"
            sVal(0) = ClsGloval.gs_company
            sParm(1) = "@seikyu_no"
            sVal(1) = seikyuno
            sParm(2) = "@seikyu_reg_dt"
            sVal(2) = seikyuregdt
            '請求情報削除
            sSQlstring = " Delete From t_seikyu Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"
            ' An Exit Sub inside the Try still runs the Finally block, so the connection is closed
            ' and the cursor restored on every failure path.
            If ParmExecuteTranSaction(sSQlstring, sParm, sVal, Conn, Trance, True) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Exit Sub
            End If

            '一時請求テーブル削除処理
            sSQlstring = " Delete From temp_seikyu Where company_cd = ? and seikyu_no = ? and seikyu_reg_dt = ?"
            If ParmExecuteTranSaction(sSQlstring, sParm, sVal, Conn, Trance, True) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Exit Sub
            End If

            '請求元発注テーブル情報削除
            sSQlstring = "delete From Buy "
            sSQlstring += " Where buy.company_cd = ? And buy.seikyu_no = ? and " & vbCrLf
            sSQlstring += "buy.seikyu_reg_dt =? and  seikyu_origin_kbn = '1' "
            If ParmExecuteTranSaction(sSQlstring, sParm, sVal, Conn, Trance, True) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Exit Sub
            End If

            '請求発注明細テーブル請求連番(seikyu_sort)クリア
            sSQlstring = "UPDATE Buy_detail SET seikyu_sort = null, seikyu_o_dt = null From buy " & vbCrLf
            sSQlstring += "WHERE buy.company_cd = buy_detail.company_cd and "
            sSQlstring += " buy.denno = buy_detail.denno and buy.den_toroku_dt = buy_detail.den_toroku_dt and "

            sSQlstring += " buy.company_cd = ? AND buy.seikyu_no = ? AND buy.seikyu_reg_dt = ?"
            If ParmExecuteTranSaction(sSQlstring, sParm, sVal, Conn, Trance, True) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Exit Sub
            End If
            '請求発注テーブル請求№請求日付印刷フラグクリア
            sSQlstring = "UPDATE Buy SET seikyu_no = null, seikyu_reg_dt = null, seikyu_print_flg = '0', seikyu_print_dt = null " & vbCrLf
            sSQlstring += "WHERE company_cd = ? AND seikyu_no = ? AND seikyu_reg_dt = ?"
            If ParmExecuteTranSaction(sSQlstring, sParm, sVal, Conn, Trance, True) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Exit Sub
            End If

            ' Dispose, the flag reset and the reload below run only after a commit, because every
            ' failure path exits earlier.
            Trance.Commit()
        Catch ex As Exception
            Trance.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
            Me.Cursor = Cursors.Default
        End Try
        Conn.Dispose()
        Me.Cursor = Cursors.Default
        ' Clearing mod_flg marks the form as having no unsaved changes before the grid is
        ' reloaded.
        mod_flg = False

        sWaitTime(1000, "削除しました")
        '再表示します。 
        ue_query()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves the whole form in one transaction, in this order: temp bill, discount, remarks, order
    ''' check, each grid row, then the bill table. Any False result or exception rolls everything
    ''' back and returns False.
    ''' </summary>
    Private Function ue_update(closeflg As Boolean) As Boolean
        Dim i As Integer = 0
        Dim Rtn As String = ""
        '前処理 
        If ue_preupdate() = False Then
            Return False
        End If

        Dim Conn As New OleDb.OleDbConnection
        Dim Trance As OleDb.OleDbTransaction
        '商管へ接続
        If MSSSqlConnect(Conn, True) = False Then
            Return False
        End If
        Try
            Conn.Open()
        Catch ex As Exception
            If Conn.State = ConnectionState.Open Then Conn.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Trance = Conn.BeginTransaction
        Try
            '*** 更新処理 ***
            '請求一時テーブル更新
            If UpdTempSeikyuDt(Conn, Trance) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Return False
            End If
            '値引テーブル更新
            If UpdTempNebiki(Conn, Trance) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Return False
            End If
            '一時請求備考
            If UpdTempBiko(Conn, Trance) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Return False
            End If

            Dim MadeBuyInfoflg As Boolean = False

            ' bu is passed to Tyumon_seikyu_Check and then, together with MadeBuyInfoflg, to
            ' ue_tyumon_create for each row that has no order data yet.
            Dim bu As New cls.str_buy
            '新規の途中で、注文に追加された場合新たに、請求単位の発注番号を発番する必要があるため、
            'フラグを有効にする
            If Tyumon_seikyu_Check(bu, Conn, Trance) Then
                MadeBuyInfoflg = True
            End If
            ' namber is the billing sequence number handed to ue_detail_Update. It starts at 1 and
            ' only grows after a row whose columns 22 and 23 are both "1". For example, rows
            ' flagged (1,1), (0,1), (1,1) receive 1, 2 and 2.
            Dim namber As Long = 1
            While i < Me.fps_list.RowCount
                Dim Dtbuydt As String = ""
                Dim dtrireki As String = ""
                Dim dtkouji As String = ""
                Dim strcompany As String = ""
                Dim dtseikyuflg As String = "" '請求フラグ
                Dim strseikyutai As String = "" '請求体
                Dim strseikyugroup As String = ""     'sortを設定する時に必要

                ' An empty column 18 means the row has no order record yet. In that case
                ' ue_tyumon_create runs before the detail update for that row.
                Dtbuydt = BlankCheckValue(fps_list.Cells(i, 18).Value, TypeS.Str).ToString
                dtrireki = BlankCheckValue(fps_list.Cells(i, 19).Value, TypeS.Str).ToString
                dtkouji = BlankCheckValue(fps_list.Cells(i, 20).Value, TypeS.Str).ToString
                strcompany = Mod_variable.ClsGloval.gs_company
                dtseikyuflg = BlankCheckValue(fps_list.Cells(i, 22).Value, TypeS.Str).ToString.Trim
                strseikyutai = BlankCheckValue(fps_list.Cells(i, 23).Value, TypeS.Str).ToString
                strseikyugroup = BlankCheckValue(fps_list.Cells(i, 21).Value, TypeS.Str).ToString

                '発注backupテーブルの更新
                If Dtbuydt = "" Then
                    If ue_tyumon_create(bu, i, Conn, Trance, MadeBuyInfoflg) = False Then
                        Trance.Rollback()
                        If Conn.State = ConnectionState.Open Then Conn.Close()
                        Return False
                    End If
                End If
                'データ引き渡し
                If ue_detail_Update(i, namber, Conn, Trance) = False Then
                    Trance.Rollback()
                    If Conn.State = ConnectionState.Open Then Conn.Close()
                    Return False
                End If
                '請求連番の更新
                If strseikyutai = "1" And dtseikyuflg.Trim = "1" Then
                    namber += 1
                End If
                ' Column 24 is the per-row change mark set by fp_list_Change and
                ' SetDateOfCalendar. It is cleared here once the row has been written.
                fps_list.Cells(i, 24).Value = 0 '更新行判定を外す
                i = i + 1
            End While
            '請求情報テーブル更新
            If UpdSeikyu(Conn, Trance) = False Then
                Trance.Rollback()
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Return False
            End If

            Trance.Commit()
        Catch ex As Exception
            Trance.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        ' After the commit the grid is reloaded, and the saved date and discount are kept for
        ' later comparison. Commas are removed from the discount, so "1,200" is stored as "1200".
        Conn.Dispose()
        ue_query()
        is_seikyudt = txt_seikyu_dt.Text
        is_nebiki = txt_nebiki.Text.Replace(",", "")
        mod_flg = False
        Call CheckOrginal(Panel2) '元情報の取得
        Return True
    End Function
#End Region

#Region "イベント"
    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_update_Click(sender As System.Object, e As System.EventArgs) Handles cb_update.Click
        ' The grid totals are recalculated only when the save succeeded. A failed save leaves the
        ' grid as it was and shows no message.
        If ue_update(False) Then
            TotalSum()
            sWaitTime(1000, "保存しました")
        End If
    End Sub

    Private Sub EnterKeyOff()
        'gridのinputmapを取得
        Dim InpMap As New FarPoint.Win.Spread.InputMap
        ' Enter is mapped to no action while focus is inside the grid, so the grid's own Enter
        ' handling does not move the cell. fp_list_KeyDown then does the navigation.
        InpMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        'ENTER,'無効
        InpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Handles the buttons in grid columns 1, 3 and 5. mod_flg is set after any button click,
    ''' including columns with no case here.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column
            Case 1 'カレンダーから選択 
                ' The calendar is placed under column 0 of the clicked row: the rectangle's Y plus
                ' one default row height.
                Dim rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 0)
                Dim calendar As New Frm_Calendar()
                calendar.Location = fp_list.PointToScreen(New Point(rect.X, CInt(rect.Y + fps_list.Rows.Default.Height)))
                If fps_list.Cells(e.Row, 0).Value Is Nothing Then
                Else
                    Try
                        ' If column 0 cannot be cast to a date, the error is ignored and the
                        ' calendar opens without a preset date.
                        calendar.idt_selectDate = CType(fps_list.Cells(e.Row, 0).Value, DateTime)
                    Catch ex As Exception
                    End Try
                End If

                ' The calendar is modeless, so the clicked row is captured here and the picked
                ' day is written to it even if the active row changes while the calendar is open.
                Dim ln_calrow As Integer = e.Row
                AddHandler calendar.Click_day, Sub(dt As DateTime) Me.SetDateOfCalendar(dt, ln_calrow)
                calendar.Show()

            Case 3
                ' Customer lookup results are written to the active row by Ue_QueryCust, not to a
                ' captured row index as in the calendar case.
                ue_LookupCust("")
            Case 5
                ' The product lookup is modal. Select_Syohin1 fills the active row when a product
                ' is chosen.
                Dim frm As Frm_lookup_syohin = New Frm_lookup_syohin
                frm.SetValue(ClsGloval)
                frm.is_cd = BlankCheckValue(fps_list.Cells(e.Row, 4).Value, TypeS.Str).ToString
                AddHandler frm.Click_Syohin, AddressOf Select_Syohin1
                frm.ShowDialog()

        End Select
        mod_flg = True
    End Sub

    ''' <summary>
    ''' お客様コード検索画面起動
    ''' </summary>
    ''' <param name="data">オプション(顧客コード=situmonCheck,顧客名=situmonCheckMei)</param>
    ''' <param name="kbn">オプション(指定なし:0,お客様コード:1,)</param>
    ''' <remarks></remarks>
    Private Sub ue_LookupCust(Optional ByVal data As String = "",
                             Optional ByVal kbn As PremiumCmnForm.EnumSearchType = 1)
        ' Opens the customer search with the given search text and type. It passes seikyu_cd
        ' converted to Long, and Select_Customer receives the chosen entry.
        Dim FrmLookupCust As New PremiumCmnForm.FrmLookupCust
        FrmLookupCust.SetValue(ClsGloval)
        FrmLookupCust.ii_custkbn = kbn
        FrmLookupCust.is_search = data
        FrmLookupCust.il_irai_id = CType(Me.seikyu_cd, Long)
        AddHandler FrmLookupCust.Select_Customer, AddressOf Select_Customer
        FrmLookupCust.ShowDialog()
    End Sub

    Private Sub Select_Customer(ByVal id As String, ByVal name As String, add1 As String)
        ' Only the id is used. The name is read again from the customer record, and
        ' Convert.ToInt64 throws if the id is not numeric.
        Ue_QueryCust(Convert.ToInt64(id))
    End Sub

    Private Sub Ue_QueryCust(ByVal id As Long)
        Dim cls_customer As New Cls_customer

        ' If the customer is not found, the message is shown and no cell changes.
        If cls_customer.SearchKeyCustomer(id, ClsGloval.gs_company, Nothing, Nothing) = False Then
            MessageBox.Show("入力されたお客様番号は存在しません。")
            Exit Sub
        End If
        '2段目
        fps_list.Cells(fps_list.ActiveRowIndex, 25).Value = id.ToString '戻り値のお客様コードをセット
        fps_list.Cells(fps_list.ActiveRowIndex, 2).Value = cls_customer.Cname '戻り値のお客様名をセット
        cls_customer.Dispose()
    End Sub

    ''' <summary>
    ''' 商品マスタコールバック処理
    ''' </summary>
    ''' <param name="syohincd">商品コード</param>
    ''' <param name="syohinname">商品名</param>
    ''' <param name="syohintanka">商品単価</param>
    ''' <remarks></remarks>
    Private Sub Select_Syohin1(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal,
                    ByVal syohinjuryo As Decimal, ByVal frm As Frm_lookup_syohin)

        ' Fills the active row from the chosen product. Quantity in column 8 is set to 1, so the
        ' amount in column 9 equals the unit price.
        fps_list.Cells(fps_list.ActiveRowIndex, 4).Value = syohincd
        fps_list.Cells(fps_list.ActiveRowIndex, 6).Value = syohinname
        fps_list.Cells(fps_list.ActiveRowIndex, 7).Value = syohintanka
        fps_list.Cells(fps_list.ActiveRowIndex, 8).Value = 1
        fps_list.Cells(fps_list.ActiveRowIndex, 9).Value = syohintanka
        fps_list.Cells(fps_list.ActiveRowIndex, 26).Value = frm.is_syoflg
        '商名の場合名前を修正可能
        If frm.is_syoflg = "1" Then
            fps_list.Cells(fps_list.ActiveRowIndex, 6).Locked = False
            fps_list.SetActiveCell(fps_list.ActiveRowIndex, 6)
        Else
            fps_list.Cells(fps_list.ActiveRowIndex, 6).Locked = True
            '商品名ロック中につき数量へ
            fps_list.SetActiveCell(fps_list.ActiveRowIndex, 7)
        End If

        TotalSum()

    End Sub

    ''' <summary>
    ''' 先にカレンダーのデータを取得
    ''' </summary>
    ''' <param name="dt">DateTime型</param>
    ''' <remarks></remarks>
    Private Sub SetDateOfCalendar(ByVal dt As DateTime, ByVal row As Integer)
        ' Writes the picked date to the row captured when the calendar opened. It marks that row
        ' in column 24 because the value is set by code rather than typed.
        fps_list.Cells(row, 0).Value = dt.ToString("yyyy/MM/dd")
        '変更フラグセット
        mod_flg = True
        fps_list.Cells(row, 24).Value = 1
    End Sub

    Private Sub fp_list_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub

        ' Making the clicked row active keeps the lookups, which write to ActiveRowIndex, aimed at
        ' the row the user clicked.
        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub fp_list_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        ' Any cell change marks its row in column 24 for ue_update and sets mod_flg for the form.
        fps_list.Cells(e.Row, 24).Value = 1
        mod_flg = True
    End Sub

    ''' <summary>
    ''' Moves the active cell on Enter. From column 0 it jumps to 4, from 4 to 6, otherwise one
    ''' column right. From column_maxNo it goes to column 0 of the next row, and on the last row's
    ''' last column it stays.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As System.Object, e As KeyEventArgs) Handles fp_list.KeyDown

        With CType(e, System.Windows.Forms.KeyEventArgs)
            Select Case .KeyData
                Case System.Windows.Forms.Keys.Enter
                    ' Editing is ended before the active cell is moved.
                    fp_list.EditMode = False 'とりあえず編集モード破棄
                    Dim rowx As Integer
                    Dim colx As Integer

                    rowx = fps_list.ActiveRowIndex '修正行
                    colx = fps_list.ActiveColumnIndex '修正列

                    If rowx = fps_list.RowCount - 1 And colx = column_maxNo Then
                        '最終行最終列（後ろに行は作らない）
                    ElseIf colx = column_maxNo Then
                        '次行の最初の入力項目へ
                        rowx = rowx + 1 '行を一行あげる
                        colx = 0  '列を最初へ
                    Else
                        '次の列の入力項目へ。開始位置を設定
                        If colx = 4 Then '/*　11月4日の仕様（項目5番目は飛ばす）*/
                            colx = colx + 2
                        ElseIf colx = 0 Then
                            colx = colx + 4
                        Else
                            colx = colx + 1
                        End If
                    End If
                    ' If the new cell is locked, the handler calls itself with the same arguments
                    ' and moves on again from that cell. For example, from column 4 it lands on 6,
                    ' and if the product name is locked it continues to 7.
                    fps_list.SetActiveCell(rowx, colx)

                    '選択されたセルがロックなのかを判定
                    If fps_list.Cells(rowx, colx).Locked = True Then
                        '繰り返し
                        fp_list_KeyDown(sender, e)
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Recomputes the row after an edit ends, based on which column was edited and whether its
    ''' value differs from maevalue.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        Dim sheet As FarPoint.Win.Spread.SheetView

        'KeyDownの設定
        Dim fpList_KeyDown As New KeyEventHandler(AddressOf fp_list_KeyDown)
        ' A new delegate for the same method and instance compares equal to the one added in
        ' fp_list_EditModeOn, so this line detaches that handler.
        RemoveHandler fp_list.EditingControl.KeyDown, fpList_KeyDown

        sheet = fp_list.ActiveSheet
        Select Case sheet.ActiveColumnIndex
            Case 4 '商品コードの場合
                '値を比較する
                If maevalue = fps_list.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value Then
                    '要素が一致している(編集がなかった場合)
                Else
                    Dim Cls_syohin As New cls.Cls_syohin
                    ' A product code not found in the master is reverted to maevalue. The method
                    ' then exits without recalculating totals or setting mod_flg.
                    If Cls_syohin.SearchKeySyohin(CType(fps_list.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value, String), ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") = False Then
                        MessageBox.Show("入力された商品は登録されていません。")
                        fps_list.Cells(sheet.ActiveRowIndex, 4).Value = maevalue '前の値を戻す。
                        Exit Sub
                    End If

                    fps_list.Cells(fps_list.ActiveRowIndex, 6).Value = Cls_syohin.syohinname '戻り値の名称をグリッドへセット
                    fps_list.Cells(fps_list.ActiveRowIndex, 7).Value = Cls_syohin.syohintanka '戻り値の単価をグリッドへセット
                    fps_list.Cells(fps_list.ActiveRowIndex, 8).Value = 1 '戻り値の数量をグリッドへセット
                    fps_list.Cells(fps_list.ActiveRowIndex, 9).Value = Cls_syohin.syohintanka '戻り値の金額をグリッドへセット
                    fps_list.Cells(fps_list.ActiveRowIndex, 26).Value = Cls_syohin.syoflg

                    '商名の場合名前を修正可能()
                    If CType(Cls_syohin.syoflg, Double) = CType("1", Double) Then
                        fps_list.Cells(fps_list.ActiveRowIndex, 6).Locked = False
                    Else
                        fps_list.Cells(fps_list.ActiveRowIndex, 6).Locked = True
                    End If

                    Cls_syohin.Dispose()
                End If

                TotalSum()
                mod_flg = True

            Case 7, 8 '単価の場合

                If maevalue = fps_list.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value Then
                    '要素が一致している(編集がなかった場合)
                Else
                    ' When column 23 is "2", the amount is left as entered. Otherwise amount =
                    ' price × quantity, so 500 × 3 gives 1500.
                    If BlankCheckValue(fps_list.Cells(fps_list.ActiveRowIndex, 23).Value, TypeS.Str).ToString = "2" Then
                        '課金の倍は処理を行わない。
                    Else
                        fps_list.Cells(fps_list.ActiveRowIndex, 9).Value = _
                        fps_list.Cells(fps_list.ActiveRowIndex, 7).Value * _
                        fps_list.Cells(fps_list.ActiveRowIndex, 8).Value
                    End If
                End If
                TotalSum()
                mod_flg = True
            ' A direct edit of the amount in column 9 only refreshes the totals.
            Case 9
                TotalSum()
                mod_flg = True
        End Select

        sheet = Nothing


    End Sub
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        '変数の定義
        Dim sheet As FarPoint.Win.Spread.SheetView

        'KeyDownの設定
        Dim fpList_KeyDown As New KeyEventHandler(AddressOf fp_list_KeyDown)
        ' Attaching fp_list_KeyDown to the editing control lets Enter navigate the same way while
        ' a cell is being edited.
        AddHandler fp_list.EditingControl.KeyDown, fpList_KeyDown

        '先に値を保持しておく
        sheet = fp_list.ActiveSheet
        ' The value before editing is saved as a string so fp_list_EditModeOff can tell whether
        ' the cell really changed.
        maevalue = CType(fps_list.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value, String)

        '编集が可能なら日本語入力する
        Select Case sheet.ActiveColumnIndex
            ' The input method is turned off for these columns. Column 6, the product name,
            ' switches to Hiragana, and columns not listed keep their current setting.
            Case 0, 1, 2, 3, 4, 5, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17 '請求日
                fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable '入力制限
            Case 6
                fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Hiragana '入力制限
        End Select

        sheet = Nothing

    End Sub


    ''' <summary>
    ''' エクセプトフォーカスをセットする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub conKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' On Enter, moves focus to the next control in tab order, wrapping at the end. If that
        ' control is an ExTextBox or MaskedTextBox, its whole text is selected.
        Dim rtn As Boolean
        Dim target As String
        If e.KeyChar = ChrW(13) Then
            rtn = SelectNextControl(Me.ActiveControl, True, True, True, True)
            target = Me.ActiveControl.GetType.Name
            Select Case target
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialSetup()

        '全てのコントロールに対してキープレス処理追加
        Dim ictl As Object
        ' Only direct children of Panel2 whose type name is exactly ComboBox or ExTextBox get the
        ' Enter handling. Nested controls and other types are skipped.
        For Each ictl In Panel2.Controls
            Select Case ictl.GetType.Name
                'コントロールがテキストボックス、コンボボックス、日付入力なら
                Case "ComboBox"
                    AddHandler CType(ictl, ComboBox).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler CType(ictl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        '選択色を取得
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor


        'Enterキーオフ
        EnterKeyOff()

        '列の定義
        Dim datecell As New FarPoint.Win.Spread.CellType.DateTimeCellType
        ' New cells in the date column default to today's date.
        datecell.DateDefault = (DateTime.Today.Date)
        fps_list.Columns.Get(0).CellType = datecell

        Dim i As Integer
        ' Columns from 12 onward are hidden. They include columns 18 to 26, which hold the
        ' internal values read by the save and validation code.
        For i = 12 To fps_list.ColumnCount - 1
            fps_list.Columns.Get(i).Visible = False
        Next i

        ' The header of column 0 follows dtkbn. Any value not listed keeps the existing header
        ' text.
        Select Case Me.dtkbn
            Case "den_toroku_dt"
                fps_list.ColumnHeader.Cells(0, 0).Text = "受付日"
            Case "hasou_dt"
                fps_list.ColumnHeader.Cells(0, 0).Text = "発送日"
            Case "yotei_dt"
                fps_list.ColumnHeader.Cells(0, 0).Text = "予定日"
            Case "seikyu_o_dt"
                fps_list.ColumnHeader.Cells(0, 0).Text = "日付"
        End Select


        ' The tax and grand-total labels are shown only when gs_taxkbn is 0.
        If ClsGloval.gs_taxkbn = 0 Then
            lbl_tax_t.Visible = True
            lbl_tax.Visible = True
            lbl_seikyu_gokei_t.Visible = True
            lbl_seikyu_gokei.Visible = True
        Else
            lbl_tax_t.Visible = False
            lbl_tax.Visible = False
            lbl_seikyu_gokei_t.Visible = False
            lbl_seikyu_gokei.Visible = False
        End If
        ' The amount labels get their initial text before any total has been computed.
        lbl_total.Text = "\0"
        lbl_tax.Text = "\0"
        lbl_seikyu_gokei.Text = "\0"


    End Sub

    ''' <summary>
    ''' Opens a calendar for the bill date below the text box, preset to the current date when it
    ''' parses. The picked day is written back by setdate.
    ''' </summary>
    Private Sub cb_calendar_Click(sender As System.Object, e As System.EventArgs) Handles cb_calendar.Click

        Dim calendar As New Frm_Calendar()
        If txt_seikyu_dt.Text = "" Then
        Else
            Try
                calendar.idt_selectDate = CType(txt_seikyu_dt.Text, DateTime)
            Catch ex As Exception
            End Try
        End If
        calendar.Location = txt_seikyu_dt.PointToScreen(New Point(0, 20))

        AddHandler calendar.Click_day, AddressOf Me.setdate
        calendar.Show()

    End Sub

    Private Sub setdate(ByVal dt As DateTime)
        ' Uses the same yyyy/MM/dd format that ue_preupdate passes to RestoreFormatText when it
        ' checks the date.
        txt_seikyu_dt.Text = dt.ToString("yyyy/MM/dd")

    End Sub
#End Region

End Class
