' Shows the web_soryo_h records in the fps_list grid, sends marked rows to the web through
' Cls_upload, then records the result in the local database. ue_query reloads the grid. A row is
' marked by a 1 in hidden column 5, set by the checkbox column and the All ON/OFF buttons. The
' edit button marks a row by setting mod_flg = 1 in the table, which ue_query loads into column 5.
' ue_update sends the marked rows as XML from CreateXmlUpd, then writes public_flg, the web key
' looked up in ht_postid and mod_flg = 0 for each of them in one transaction. ue_delete first
' removes the active row's record from the web when it has a key and m_syohin does not use it,
' then clears its flag and key locally. Every method relies on the same column indexes: 0 edit
' button, 1 public checkbox, 2 name, 3 local id, 4 web key, 5 update flag.
Imports Plugin.cmnModule
Imports Plugin.modMSSSql
Imports ElleLix
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Public Class Frm_web_soryo

    '行クリック時の行番号保管
    Private il_lastclickedrow As Long = 0
    ''' <summary>
    ''' Passed to every WebUpload call; after an upload, ue_update looks it up by the row's local id
    ''' string to get the web key it writes to web_key, and its rollback path uses it to decide
    ''' which rows get their flag back.
    ''' </summary>
    Private ht_postid As New Hashtable
    ''' <summary>
    ''' Used as the element name of each record in both XML builders and passed to WebUpload, so the
    ''' same value names the records that are sent and the ones that are read back.
    ''' </summary>
    Private itemname As String = "soryo"
    ''' <summary>
    ''' Passed to SignOn for both the "update" and the "delete" requests.
    ''' </summary>
    Private phpname As String = "updSoryo"
    ''' <summary>
    ''' データロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_web_soryo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Whether the form's controls resize with the window follows the global gs_zoom setting.
        If GlovalValiable.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        '全体を最大に
        Me.WindowState = FormWindowState.Maximized
        'Enterキー操作無効化
        Call EnterKeyOff()
        ' Columns 3 to 5 hold the local id, the web key and the update flag. ue_update, ue_delete
        ' and both XML builders read them by index, so they are hidden but must keep these
        ' positions.
        fps_list.Columns(3).Visible = False
        fps_list.Columns(4).Visible = False
        fps_list.Columns(5).Visible = False

        '一覧に表示
        Call ue_query()
    End Sub

    '****************************************************************************************************
    '*　機能：一覧表示をする
    '****************************************************************************************************
    Private Sub ue_query()

        Dim ls_sql As String = ""


        ls_sql = ""
        ' Rows come back ordered by web_soryo_id, so grid row order follows the id and not the
        ' name.
        ls_sql = ls_sql & "SELECT web_soryo_id, web_soryo_name, web_key, public_flg, mod_flg "
        ls_sql = ls_sql & " FROM web_soryo_h ORDER BY web_soryo_id"

        Dim cn As New OleDb.OleDbConnection

        '契約先設定DBOpen
        If MSSSqlConnect(GlovalValiable.gs_inipath, cn) = False Then
            ' If the connection cannot be set up, the grid keeps whatever it showed before.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The Finally block closes and disposes the connection even if the reader or the grid
        ' writes throw.
        Try
        Using cm As New OleDb.OleDbCommand 'コマンドオブジェクト

            cm.Connection = cn
            cn.Open()

            cm.CommandText = ls_sql

            '先頭のセルを選択
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Clearing the rows before reading means an empty result leaves an empty grid.
            fps_list.RowCount = 0


            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                Dim ll_Row As Integer = 0

                ' Layout is suspended only inside this branch, so ResumeLayout is called only when
                ' rows were read.
                If dr.HasRows = True Then

                    'Spread描画中止
                    fp_list.SuspendLayout()

                    ' Values are written through the data model rather than through Cells. AddRows
                    ' at ll_Row, which always equals the current row count, appends one row per
                    ' record.
                    Dim idmSheet As DefaultSheetDataModel = DirectCast(fp_list.ActiveSheet.Models.Data, _
                                                                    DefaultSheetDataModel)

                    While dr.Read
                        idmSheet.AddRows(ll_Row, 1)

                        '公開
                        If dr("public_flg").ToString() = "1" Then
                            ' Only the text "1" checks the box; "0", other values and DBNull all
                            ' give an unchecked box.
                            idmSheet.SetValue(ll_Row, 1, True)
                        Else
                            idmSheet.SetValue(ll_Row, 1, False)
                        End If
                        '送料名
                        idmSheet.SetValue(ll_Row, 2, BlankCheckValue(dr("web_soryo_name")))
                        'ID
                        idmSheet.SetValue(ll_Row, 3, dr("web_soryo_id"))
                        'WEBKEY
                        If (dr("web_key").ToString() = Nothing) Then
                            ' A DBNull or empty key gives "" from ToString, and VB string
                            ' comparison treats Nothing as equal to "". Such a cell is left
                            ' Nothing, which CreateXmlUpd sends as "none" and ue_delete takes as
                            ' not on the web.
                            idmSheet.SetValue(ll_Row, 4, Nothing)
                        Else
                            idmSheet.SetValue(ll_Row, 4, dr("web_key").ToString())
                        End If
                        '更新フラグ
                        If (dr("mod_flg").ToString() <> Nothing) Then
                            ' A loaded "1" is stored as a string. ue_update compares the Object
                            ' value with the number 1, which converts it numerically, so the row
                            ' still counts as marked.
                            idmSheet.SetValue(ll_Row, 5, dr("mod_flg").ToString())
                        Else
                            ' A null mod_flg becomes 0, meaning the row is not marked for upload.
                            idmSheet.SetValue(ll_Row, 5, 0)
                        End If


                        ll_Row = ll_Row + 1
                    End While
                    fps_list.ActiveRowIndex = 0
                    'spread再描画
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally

        ' The connection is not in a Using block, so it is closed and disposed here, also when an
        ' exception occurred above.
        If cn.State = ConnectionState.Open Then
            ' The connection is closed only if Open succeeded; Dispose follows in both cases.
            cn.Close()
        End If
        cn.Dispose()
        End Try

        ' Reached only after the Finally block, so an exception from the query skips this reset.
        Me.Cursor = Cursors.Default

    End Sub

    '****************************************************************************************************
    '*　機能：データアップロード
    '****************************************************************************************************
    Private Function ue_update() As Boolean
        ' There is nothing to send when the grid is empty. If rows exist but none is marked, the
        ' XML is just an empty root and is still uploaded.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Return False
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim li_row As Integer = 0

        'ネットにデータを作る
        Dim strsend As String
        ' CreateXmlUpd returns Nothing when a detail query fails. In that case nothing is sent and
        ' nothing local is changed.
        Dim strxml As String = CreateXmlUpd()
        If strxml Is Nothing Then
            Me.Cursor = Cursors.Default
            Return False
        End If
        ' SignOn wraps the XML with the "update" action and phpname; its result is the string
        ' handed to WebUpload.
        strsend = Cls_upload.SignOn("update", strxml, phpname, "")

        '文字列をネットに送信する
        If Cls_upload.WebUpload(strsend, itemname, ht_postid) = False Then
            ' A failed upload stops before the database is touched, so the column 5 flags stay set
            ' and the next save sends the same rows.
            Me.Cursor = Cursors.Default
            MessageBox.Show("アップロードに失敗しました。")
            Return False
        End If

        ' The local connection is opened only after the web has accepted the data, so any failure
        ' from here on leaves the web already updated.
        Dim cn As New OleDb.OleDbConnection
        '契約先設定DBOpen
        If MSSSqlConnect(GlovalValiable.gs_inipath, cn) = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If

        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            ' A failed Open returns without starting a transaction, and the grid flags stay set.
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' One transaction covers every row's UPDATE, so either all rows commit together or all
        ' roll back.
        Dim tran As OleDb.OleDbTransaction = cn.BeginTransaction()

        Try
            Dim ls_sql As String = ""

            For li_row = 0 To fps_list.RowCount - 1
                ' Same filter as CreateXmlUpd, so the rows written here are exactly the rows that
                ' were sent.
                If fps_list.Cells(li_row, 5).Value = 1 Then
                    Dim web_key As String
                    Dim public_flg As String
                    Dim syouhin_id As String
                    If fps_list.Cells(li_row, 1).Value = True Then
                        public_flg = "1"
                    Else
                        public_flg = "0"
                    End If
                    ' The id as a string is both the ht_postid lookup key and the WHERE value.
                    syouhin_id = fps_list.Cells(li_row, 3).Value.ToString

                    'WEB_KEY取得
                    If ht_postid.ContainsKey(syouhin_id) Then
                        ' If the id is not in ht_postid, web_key is passed as Nothing.
                        web_key = CStr(ht_postid(syouhin_id))
                    Else
                        web_key = Nothing
                    End If
                    'SQL文組み立て
                    ls_sql = ""
                    ' OleDb binds "?" markers by position, so the three arrays must stay in the
                    ' order public_flg, web_key, web_soryo_id. The @ names are only labels.
                    Dim strField() As String = {"", "", ""}
                    Dim strValue() As String = {"", "", ""}

                    '公開フラグ、WEB_KEYの更新処理
                    ls_sql = " Update web_soryo_h "
                    ' mod_flg is reset in the same statement, so a committed row is no longer
                    ' marked when ue_query reloads it.
                    ls_sql = ls_sql & "Set public_flg = ?, web_key = ?, mod_flg = 0 "
                    ls_sql = ls_sql & "Where web_soryo_id = ?"

                    strField(0) = "@public_flg"
                    strField(1) = "@web_key"
                    strField(2) = "@web_soryo_id"

                    strValue(0) = public_flg
                    strValue(1) = web_key
                    strValue(2) = syouhin_id

                    If ParmExecuteTranSaction(ls_sql, strField, strValue, cn, tran) = False Then
                        ' Rolling back undoes the rows already written in this loop. Their grid
                        ' flags were cleared at the end of each pass, which is why the loop below
                        ' sets them again.
                        tran.Rollback()
                        ' Rows already passed get their flag back, with the key the web returned,
                        ' so the next save sends them again.
                        For li_back As Integer = 0 To li_row
                            ' Example: a failure at row 2 revisits rows 0, 1 and 2. Each of them
                            ' whose id is in ht_postid gets that key in column 4 and a 1 in column
                            ' 5, whether or not it was marked before.
                            Dim back_id As String = fps_list.Cells(li_back, 3).Value.ToString
                            If ht_postid.ContainsKey(back_id) Then
                                fps_list.Cells(li_back, 4).Value = CStr(ht_postid(back_id))
                                fps_list.Cells(li_back, 5).Value = 1
                            End If
                        Next

                        If cn.State = ConnectionState.Open Then
                            cn.Close()
                        End If

                        ' Returning from inside Try still runs the Finally block, which disposes
                        ' the connection and restores the cursor.
                        Return False
                    End If

                End If

                ' Runs for every row, marked or not. After a commit, every flag in the grid is 0,
                ' matching the table that ue_query reloads.
                fps_list.Cells(li_row, 5).Value = 0

            Next

            ' ue_query and the success message run only after a successful commit.
            tran.Commit()

        Catch ex As Exception
            ' Any exception in the loop or in Commit rolls back all row updates and shows the
            ' exception message.
            tran.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Return False

        Finally
            ' Runs on every exit from the Try, including the Returns above.
            If cn IsNot Nothing Then
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
                cn.Dispose()
                cn = Nothing
            End If
            Me.Cursor = Cursors.Default
        End Try

        '再表示
        Call ue_query()
        sWaitTime(1000, "保存しました")

        ' cb_update_Click ignores the result; it matters only to callers that test it.
        Return True
    End Function


    '****************************************************************************************************
    '*　機能：webデータ削除
    '****************************************************************************************************
    Private Sub ue_delete()
        ' With an empty grid there is no active row, so the method leaves without asking.
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        Dim ret As DialogResult
        ' The default button is No, so pressing Enter on the dialog cancels.
        ret = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", _
                    "削除の確認", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button2)

        ' Cancelling also clears the grid selection.
        If ret = DialogResult.No Then
            '何もしない
            fps_list.ClearSelection()
            Exit Sub
        End If

        Dim wk_html As String = ""
        ' Only a row with a web key is deleted on the web. A row without one skips straight to the
        ' local update below.
        If fps_list.Cells(fps_list.ActiveRowIndex, 4).Value <> Nothing Then

            ' The local id from column 3 is the value counted in m_syohin.
            Dim wk_id As String = CStr(fps_list.Cells(fps_list.ActiveRowIndex, 3).Value)

            Dim soryo_count As Integer = 0

            '商品公開で使用中かをチェック
            '商品公開で使用中で、送料がnot nullの場合に更新できないため
            '商品公開での一括設定がないため、使用中の場合利用者側で変更してから削除を行う
            If CheckSyohinSoryo(wk_id, soryo_count) = False Then
                ' If the count query fails, nothing is deleted on the web or locally.
                Exit Sub
            End If

            ' Any m_syohin row that uses this id blocks the delete, and the user must change those
            ' rows first.
            If soryo_count <> 0 Then
                MessageBox.Show("商品公開で使用されているため、削除できません。" & vbNewLine &
                                "先に商品公開で送料を変更してから削除を行って下さい。")
                Exit Sub
            End If

            ' Success needs both a True return and a returned body of exactly "ok". Anything else
            ' stops before the local update.
            If Cls_upload.WebUpload(Cls_upload.SignOn("delete", CreateXmlDel, phpname, ""), _
                                       itemname, ht_postid, wk_html) = False Then

                MessageBox.Show("webデータの削除に失敗しました。")
                Exit Sub
            Else
                If wk_html <> "ok" Then
                    MessageBox.Show("webデータの削除に失敗しました。")
                    Exit Sub
                End If
            End If
        End If


        ' The local record is not removed: it is set unpublished with its key and update flag
        ' cleared, so it stays in the list without a web key.
        Dim ls_upd As String = ""
        Dim strSyohin As String = ""
        ' Only the active row is handled, whatever range is highlighted.
        strSyohin = CStr(fps_list.Cells(fps_list.ActiveRowIndex, 3).Value)
        Dim strField() As String = {"", "", ""}
        Dim strValue() As String = {"", "", ""}

        ls_upd = "Update web_soryo_h Set public_flg = ?, web_key = ?, mod_flg = 0 Where web_soryo_id = ?"

        strField(0) = "@public_flg"
        strValue(0) = "0"
        strField(1) = "@web_key"
        strValue(1) = Nothing
        strField(2) = "@web_soryo_id"
        strValue(2) = strSyohin

        ' Runs without a transaction. If this fails after the web delete, the local row keeps its
        ' old key.
        If ParmExecute(GlovalValiable.gs_inipath, ls_upd, strField, strValue) = False Then
            Exit Sub
        End If

        '再表示
        Call ue_query()
        sWaitTime(1000, "削除しました")
    End Sub

    '****************************************************************************************************
    '*　機能：PHPに送るXMLを生成
    '****************************************************************************************************
    Private Function CreateXmlUpd() As String

        ' Builds one record element per marked row. Example with itemname "soryo", no key, local
        ' id 5 and two detail rows:
        ' <soryo><name><![CDATA[name]]></name><id>none</id><localid>5</localid><pref_root><pref>…</pref><pref>…</pref></pref_root></soryo>.
        Dim ls_xml As String = ""
        ls_xml = " <root> "
        For li_row As Integer = 0 To fps_list.RowCount - 1
            ' The filter must match the one in ue_update, which later writes exactly these rows.
            If fps_list.Cells(li_row, 5).Value = 1 Then

                Dim public_flg As String
                Dim web_soryo_name As String
                Dim web_soryo_id As String
                Dim web_key As String

                If fps_list.Cells(li_row, 1).Value = True Then
                    public_flg = "1"
                Else
                    public_flg = "0"
                End If
                ' The name goes inside CDATA, so characters such as < or & in it do not need
                ' escaping.
                web_soryo_name = CStr(fps_list.Cells(li_row, 2).Value)
                web_soryo_id = fps_list.Cells(li_row, 3).Value.ToString

                ' A row never uploaded has no key and is sent with the literal id "none".
                If fps_list.Cells(li_row, 4).Value = Nothing Then
                    web_key = "none"
                Else
                    web_key = fps_list.Cells(li_row, 4).Value.ToString
                End If

                ls_xml = ls_xml & "<" & itemname & ">"
                ls_xml = ls_xml & "<name><![CDATA[" & web_soryo_name & "]]></name>"
                ' <id> carries the web key and <localid> the local web_soryo_id.
                ls_xml = ls_xml & "<id>" & web_key & "</id>"
                ls_xml = ls_xml & "<localid>" & web_soryo_id & "</localid>"


                ls_xml = ls_xml & "<pref_root>"

                Dim strsql As String = ""

                ' A new DataSet is used for each row, so detail rows never mix between records.
                Dim dt As New DataSet
                strsql = ""
                strsql = strsql & "SELECT KEN_DATA.KEN_NAME, web_soryo_d.web_soryo " & vbCrLf
                strsql = strsql & "FROM web_soryo_d LEFT OUTER JOIN KEN_DATA ON " & vbCrLf
                strsql = strsql & "web_soryo_d.ken_id = KEN_DATA.ID " & vbCrLf
                ' Single quotes in the id are doubled before it is put into the literal.
                strsql = strsql & "WHERE web_soryo_d.web_soryo_id = '" & Replace(web_soryo_id, "'", "''") & "' " & vbCrLf
                ' The LEFT OUTER JOIN keeps detail rows without a KEN_DATA match; their pref_name
                ' is empty. Order follows SORTNO_TAKUHAI.
                strsql = strsql & "ORDER BY KEN_DATA.SORTNO_TAKUHAI"

                If MySqlSelect(GlovalValiable.gs_inipath, strsql, dt) = False Then
                    ' One failed detail query drops the whole XML, and ue_update then sends
                    ' nothing.
                    Return Nothing
                End If

                For Each dr As DataRow In dt.Tables(0).Rows

                    ls_xml = ls_xml & "<pref>"
                    ' Names and values are inserted as text without CDATA or escaping.
                    ls_xml = ls_xml & "<pref_name>" & dr("KEN_NAME").ToString() & "</pref_name>"
                    ls_xml = ls_xml & "<value>" & dr("web_soryo").ToString() & "</value>"
                    ls_xml = ls_xml & "</pref>"

                Next

                ls_xml = ls_xml & "</pref_root>"

                ls_xml = ls_xml & "</" & itemname & ">"

            End If
        Next

        ' The root is closed even when no row was marked, so the result is never Nothing on this
        ' path.
        ls_xml = ls_xml & " </root> "
        Return ls_xml

    End Function

    '****************************************************************************************************
    '*　機能：PHPに送るXMLを生成
    '****************************************************************************************************
    Private Function CreateXmlDel() As String

        Dim ls_xml As String = ""
        ls_xml = " <root> "

        Dim li_row As Integer

        ' Works on the active row only, the same row ue_delete checks.
        li_row = fps_list.ActiveRowIndex


        Dim web_soryo_id As String
        Dim web_key As String
        Dim taisyo As String

        web_soryo_id = fps_list.Cells(li_row, 3).Value.ToString

        ' The "false" branch does not occur when called from ue_delete, which calls this only when
        ' column 4 is not Nothing, so taisyo is then "true".
        If fps_list.Cells(li_row, 4).Value = Nothing Then
            web_key = "none"
            taisyo = "false"
        Else
            web_key = fps_list.Cells(li_row, 4).Value.ToString
            taisyo = "true"
        End If


        ls_xml = ls_xml & "<" & itemname & ">"
        ' The same id/localid pairing as in the update XML, without name or detail rows.
        ls_xml = ls_xml & "<id>" & web_key & "</id>"
        ls_xml = ls_xml & "<taisyo>" & taisyo & "</taisyo>"
        ls_xml = ls_xml & "<localid>" & web_soryo_id & "</localid>"
        ls_xml = ls_xml & "</" & itemname & ">"

        ls_xml = ls_xml & " </root> "
        Return ls_xml

    End Function

    '****************************************************************************************************
    '*　機能：データグリッド、コード名称テキストのEnterキー操作無効化
    '****************************************************************************************************
    Private Sub EnterKeyOff()
        Dim InputM As New InputMap
        ' Enter is mapped to no Spread action while focus is inside the grid, so the grid does not
        ' move the active cell itself. fp_list_KeyDown does that instead.
        InputM = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        InputM.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)

    End Sub

#Region "FPイベント"

    '****************************************************************************************************
    '*　機能：セルクリック時の処理
    '****************************************************************************************************
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        'ロックされている場合の対策
        If e.RowHeader = True Then
            ' Header clicks are ignored, so the active row changes only on data cells.
            Exit Sub
        End If

        'ロックされている場合の対策
        If e.ColumnHeader = True Then

            ' Same guard for the column header.
            Exit Sub
        End If

        '選択した行にカーソルを移動する
        fps_list.ActiveRowIndex = e.Row


    End Sub

    '****************************************************************************************************
    '*　機能：フォーカス中のセルでキーが押された時の処理
    '****************************************************************************************************
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        ' Only Enter is handled; all other keys keep Spread's default behaviour.
        Select Case e.KeyData
            Case Keys.Enter '本登録ボタンを押された通過にする

                Dim li_ActiveRow As Integer
                Dim li_ActiveCol As Integer
                Dim li_NextRow As Integer
                Dim li_NextCol As Integer

                'Enter押されたら、編集モードを終了する
                fp_list.EditMode = False

                'Enter動作が可能かどうかの確認
                '現在アクティブになっているセルがどこにあるかを取得する
                li_ActiveRow = fps_list.ActiveRowIndex
                ' The active cell is read before the move, and the target starts equal to it.
                li_ActiveCol = fps_list.ActiveColumnIndex
                '移動先の行と列を決めておく
                li_NextRow = li_ActiveRow
                li_NextCol = li_ActiveCol
                '現在アクティブになっているセルが列と行の両方とも最後の場合、移動しない
                If (li_ActiveRow = fps_list.RowCount - 1) And _
                   (li_ActiveCol = 1) Then
                Else
                    ' From column 1 the target is the next row in column 1; from any other column
                    ' it is the next column in the same row. Example: (2,1) goes to (3,1), (2,2)
                    ' goes to (2,3). At the last row in column 1, the cell stays where it is.
                    Select Case li_ActiveCol
                        Case 1
                            '次の行へ移動する
                            li_NextRow = li_NextRow + 1
                            '列は、1列目へ移動する
                            'ただし、もともといた列が1列目の場合、列はそのままにする
                            li_NextCol = 1

                        Case Else
                            'わかりやすいようにあえてElseと分けている
                            'li_ActiveCol = 1の場合、そのままにするため、1列後ろのセルに移動する
                            li_NextCol = li_ActiveCol + 1

                    End Select
                End If


                ' The target cell becomes active before the lock check below.
                fps_list.SetActiveCell(li_NextRow, li_NextCol)

                'ロックされている場合の対策
                If fps_list.Cells(li_NextRow, li_NextCol).Locked = True Then
                    ' If the new cell is locked, the handler calls itself with the same event, so
                    ' it moves again from the new active cell until it lands on an unlocked cell.
                    fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub

    '****************************************************************************************************
    '*　機能：EditModeを抜けた時
    '****************************************************************************************************
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        'イベント解除
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

    End Sub

    '****************************************************************************************************
    '*　機能：EditModeに入った時
    '****************************************************************************************************
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        'イベント追加
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

    End Sub

    '****************************************************************************************************
    '*　機能：ボタンクリック時の処理
    '****************************************************************************************************
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        '選択した列に応じて動作を実装する
        Select Case e.Column
            ' Edit button: marks the record in the table, opens the edit form, then reloads and
            ' returns to the same record.
            Case 0  '修正ボタン
                ' The id is read from hidden column 3 and converted to String.
                Dim id As String = fps_list.Cells(e.Row, 3).Value

                '修正中のフラグを立てる
                '更新フラグを設定する
                ' フラグは一番あとでクリアする(参照中にクリアされてしまうため)
                Dim ls_upd As String = ""
                Dim strField() As String = {""}
                Dim strValue() As String = {""}

                '選択行のIDをキーに送料テーブルをUPDATE
                ls_upd = "Update web_soryo_h Set mod_flg = 1 Where web_soryo_id = ?"

                ' A single positional parameter, so the label does not need to match any column
                ' name.
                strField(0) = "@id"
                strValue(0) = id

                ' The flag is set in the table before the edit form opens. After ue_query, column
                ' 5 of this row holds 1 from the table, so the next save uploads it. A failed
                ' update only shows a message; the form still opens.
                If ParmExecute(GlovalValiable.gs_inipath, ls_upd, strField, strValue) = False Then
                    MessageBox.Show("FLGの更新に失敗しました。")
                End If

                '修正画面へ
                Dim newFrm As New Frm_entry_soryo
                ' With soryo_id set, the entry form works on this record, unlike cb_new_Click,
                ' which leaves it unset.
                newFrm.soryo_id = id
                ' Modal, so the reload below sees whatever the edit form saved.
                newFrm.ShowDialog()
                newFrm.Dispose()

                '再表示
                ue_query()

                ' ue_query has rebuilt the rows, so the previously active row index no longer
                ' applies and the record is found again by id.
                fp_list.ResumeLayout(False)
                For i As Long = 0 To fps_list.RowCount - 1
                    ' The cell value is compared with the String id after conversion to Long, so a
                    ' matching id compares equal as a number.
                    If CLng(fps_list.Cells(i, 3).Value) = id Then
                        fps_list.ActiveRowIndex = i
                        ' Scrolls viewport 0 so the found row is the first visible row.
                        fp_list.SetViewportTopRow(0, i)
                        Exit For
                    End If
                Next
                'spread再描画
                fp_list.ResumeLayout(True)


            ' Checkbox column: marks the clicked row for upload, and Shift extends the check over
            ' a range.
            Case 1

                '複数行クリック時に範囲を選択されるようにする
                ' Shiftキーを押されているかをチェックする
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    ' Shiftキーが押されている場合
                    If il_lastclickedrow > e.Row Then
                        ' Example: last checked row 7, Shift-click on row 3 checks rows 7 down to
                        ' 3 and marks them; a higher clicked row uses the loop below.
                        For i As Long = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(i, 1).Value = True
                            fps_list.Cells(i, 5).Value = 1
                        Next
                    Else
                        For i As Long = il_lastclickedrow To e.Row Step 1
                            fps_list.Cells(i, 1).Value = True
                            fps_list.Cells(i, 5).Value = 1
                        Next
                    End If
                End If

                ' Only a row that reads True becomes the anchor for the next Shift-click.
                ' Unchecking leaves the anchor unchanged, and it starts at row 0.
                If CBool(fps_list.Cells(e.Row, 1).Value) Then
                    il_lastclickedrow = e.Row
                End If

                '要編集行フラグをたてる
                fps_list.Cells(e.Row, 5).Value = 1


        End Select

    End Sub
#End Region
#Region "ボタンクリックイベント"

    ''' <summary>
    ''' Opens the entry form with no id, then reloads so any record it added appears.
    ''' </summary>
    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        Dim newFrm As New Frm_entry_soryo
        newFrm.ShowDialog()
        newFrm.Dispose()

        '再表示
        Call ue_query()

    End Sub

    ''' <summary>
    ''' Runs the upload; a failure is reported inside ue_update.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    ''' <summary>
    ''' Runs the delete for the active row.
    ''' </summary>
    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        Call ue_delete()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
#End Region

    '****************************************************************************************************
    '*　機能：iniファイルより設定を読込
    '****************************************************************************************************
    Private Sub GetIni()

        'iniファイル存在チェック
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False Then
            ' Without portal.ini, the company code falls back to "001" and gs_inipath is left as
            ' it was.
            GlovalValiable.gs_company = "001"
            Exit Sub
        End If

        'iniファイルpackagepath取得
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", GlovalValiable.gs_inipath)

        '会社CD取得
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", GlovalValiable.gs_company)
        '会社CDブランクの場合001を入れる
        If GlovalValiable.gs_company = "" Then
            ' A blank company code also falls back to "001".
            GlovalValiable.gs_company = "001"
        End If

        '契約先設定DBが無い(パスの間違い等も)場合開通前とする
        If GlovalValiable.gs_inipath = "" Then
            ' An empty path and a missing file both end the method with no further action, so
            ' callers see gs_inipath as read.
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(GlovalValiable.gs_inipath) = False Then
            Exit Sub
        End If

    End Sub
#Region "全てON、全てOFF"

    '****************************************************************************************************
    '*　機能：データグリッド上で全てのチェックボックスをONにする
    '****************************************************************************************************
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        'Spread描画中止
        fp_list.SuspendLayout()

        ' Every row is checked and marked, so the next save uploads them all as public.
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 1).Value = True
            fps_list.Cells(i, 5).Value = 1
        Next
        fp_list.ResumeLayout(True)

    End Sub

    '****************************************************************************************************
    '*　機能：データグリッド上で全てのチェックボックスをOFFにする
    '****************************************************************************************************
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click

        'Spread描画中止
        fp_list.SuspendLayout()

        ' Rows are unchecked but still marked with 1, so the next save uploads them all as not
        ' public.
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 1).Value = False
            fps_list.Cells(i, 5).Value = 1
        Next
        fp_list.ResumeLayout(True)

    End Sub

#End Region

    ''' <summary>
    ''' 商品公開での使用数を取得する
    ''' </summary>
    ''' <param name="soryo_id"></param>
    ''' <param name="kensu"></param>
    ''' <returns></returns>
    Private Function CheckSyohinSoryo(
                        ByVal soryo_id As String, ByRef kensu As Integer) As Boolean

        ' Returns True when the count query ran, and puts the count in kensu.
        Dim dt As New DataSet
        Dim strsql As String

        ' Counts m_syohin rows that use the given id; quotes are doubled as in CreateXmlUpd.
        strsql = "SELECT count(*) as kensu FROM m_syohin WHERE web_soryo_id = '" & Replace(soryo_id, "'", "''") & "'"

        If MySqlSelect(GlovalValiable.gs_inipath, strsql, dt) = False Then
            ' On failure kensu keeps the caller's value, and the caller must stop.
            Return False
        End If

        ' count(*) yields one row, so the loop sets kensu once.
        For Each dr As DataRow In dt.Tables(0).Rows

            If dr("kensu").ToString() <> Nothing Then
                ' CInt converts the count value read from the row.
                kensu = CInt(dr("kensu"))
            Else
                kensu = 0
            End If

        Next

        ' True only means the query succeeded; a nonzero kensu is what tells ue_delete that the id
        ' is in use.
        Return True

    End Function
End Class
