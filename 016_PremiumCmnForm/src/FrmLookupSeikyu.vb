' Shows a lookup list of customers that can be chosen as the billing target, and hands the picked
' customer back to the caller. Load restores the last search mode from the ini file, wires
' Enter-key navigation and prepares the grid. ue_query builds a parameterised SQL statement from
' the chosen mode and the search text, then fills the sheet and adds a frozen count row. ue_select
' reads the hidden id and name columns, raises Select_Customer and closes the form. ParentFrm
' should be set before Load, because both Load and ue_query read it, while SetValue and GetValue
' swap the shared global-value object through the plugin interface.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports cmn.cmnModule
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win


Public Class FrmLookupSeikyu
    Implements cls.If_plugin
''コントロール設定用

    ''戻り値退避用
        Public ib_rtc As Boolean = False
   ''' <summary>
   ''' Filled by ue_select from hidden column 13, with is_name taken from column 14, just before
   ''' Select_Customer is raised. ib_rtc becomes True only on that path, so a caller can tell a pick
   ''' from a plain close.
   ''' </summary>
   Public il_id As Long
    Public is_name As String = ""

#Region "コンボボックス閉じる"
    ''' <summary>
    ''' Closing whenever the form loses activation makes it behave like a dropdown: any click
    ''' outside dismisses it with ib_rtc still False.
    ''' </summary>
    Private Sub FrmLookupCust_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub
#End Region

#Region "キープッシュ操作"

    ''' <summary>
    ''' Down arrow moves focus from the search box into the result grid, so the list can be reached
    ''' without the mouse.
    ''' </summary>
    Private Sub FrmLookupCust_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
    Case Keys.Down
                fp_list.Select()
        End Select
    End Sub
#End Region
#Region "フォームロード"
'選択色の設定
    Private gs_selectforecolor As Color = Nothing
    ''' <summary>
    ''' Both colours are passed to GetSelectionColor in Load and then applied as the sheet's
    ''' selection colours.
    ''' </summary>
    Private gs_selectbackcolor As Color = Nothing
    '初回フラグ
    Public isFirstTime As Boolean = False
    ''' <summary>
    ''' Reads ParentFrm to decide whether the new-billing button is shown, so the caller has to set
    ''' that property before the form loads.
    ''' </summary>
    Private Sub FrmLookupSeikyu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '拡大・縮小
        If Mod_variable.ClsGloval.gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        '初回フラグ
        isFirstTime = True
        ' Permanent edit mode keeps an editing control alive on the active cell;
        ' fp_list_EditModeOn uses isFirstTime to focus the name button once on the first entry.
        fp_list.EditModePermanent = True
        ' Removes the grid's own Enter action so that fp_list_KeyDown receives Enter and selects
        ' the row instead of the cursor moving down.
        EnterKeyOff()
        fps_list.Rows.Count = 0

        Dim obj As Object

        Dim searchFlg As String
        Dim cname As String

        ' パネル内コントロールすべて探す
        ' 変数"obj"に戻してるだけ。
        ' 型をチェックしていない
        For Each obj In pnl_header.Controls
            ' Only the direct children of pnl_header are checked, and only by exact type name, so
            ' a control whose runtime type name is anything other than "TextBox" or "RadioButton"
            ' gets no Enter handler.
            cname = obj.GetType.Name

            ' 型名のチェックのみ
            Select Case (cname)
                Case "TextBox"
                    AddHandler CType(obj, TextBox).KeyPress, AddressOf Me.conKeyPress

                Case "RadioButton"
                    AddHandler CType(obj, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        searchFlg = "0"
        ' searchFlg starts at "0", so any value other than "1" or "2" falls to the phone search.
        ' Setting Checked can raise that radio's CheckedChanged handler, which sets its own
        ' ImeMode; the assignment after it runs later and wins, for example Off over the tel
        ' handler's Disable.
        GetIniFile("TYUMONSYO", "searchflg", searchFlg)
        Select Case (searchFlg)
            Case ("1")
                rb_kana.Checked = True
                txb_data.ImeMode = ImeMode.KatakanaHalf

            Case ("2")
                rb_name.Checked = True
                txb_data.ImeMode = ImeMode.Hiragana

            Case Else
                rb_tel.Checked = True
                txb_data.ImeMode = ImeMode.Off

        End Select
        'ロック設定
        Dim colLoop As Integer
        ' Columns 1 to 12 are read-only; column 0 holds the name button and stays unlocked so it
        ' can be pressed.
        For colLoop = 1 To 12
            fps_list.Columns(colLoop).Locked = True
        Next



        ' For the Customer caller the new-billing button is hidden, and ue_query also limits the
        ' results to rows with seikyu_flg = '1'.
        If Me.ParentFrm = EnumParentFrm.Customer Then
            cb_newSeikyu.Visible = False
        End If

        txb_data.Select()


    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' Enter in a header textbox or radio moves to the next control instead of being handled by
        ' that control.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ' KeyPress イベントハンドラは呼ばれたコントロールに応じて
            ' 呼び出されたコントロールからリターンキーを無効化し、nextコントロールを呼ぶ処理を変える
            Dim tabRtc As Boolean
            ' The arguments are forward, tab stops only, nested controls included and wrap around
            ' at the end.
            tabRtc = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)


            ' TypeNameは型名を取得する
            Dim cname As String
            cname = Me.ActiveControl.GetType.Name

            ' 型の判定
            Select Case (cname)
                ' Entire text is selected only when the newly focused control's type name is
                ' exactly "ExTextBox".
                Case "ExTextBox"

                    DirectCast(Me.ActiveControl, TextBox).SelectAll()

            End Select

        End If

    End Sub


#End Region

#Region "お客様情報一覧抽出処理"
    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so paramValues must be filled in the same order
    ''' the placeholders appear in where and then in order. Example: tel mode with "03-1234" gives
    ''' the company, "%031234%" three times, and then the company again for the ORDER BY subquery, 5
    ''' values in all.
    ''' </summary>
    Private Sub ue_query()
        Dim SQLCmd As String = ""
        Dim sql As String
        '検索結果格納用
        Dim data As New DataSet

        Dim where As String = ""
        Dim order As String = ""
        Dim se_str As String = ""
        'パラメータ値（出現順）
        Dim paramValues As New List(Of Object)

        se_str = txb_data.Text.Trim

        sql = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, "
        sql = sql + "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, "
        sql = sql + "Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, Customer.receive_flg, "
        sql = sql + "Customer.seikyu_flg, m_priority.colorcd  FROM Customer LEFT OUTER JOIN m_priority ON "
        sql = sql + "Customer.company_cd = m_priority.company_cd and Customer.priority_cd = m_priority.priority_cd "

        If rb_name.Checked Then

            ' In VB a String compared with Nothing is compared as "", so both tests reject only
            ' empty text. Blank input leaves where empty and falls to the company-only clause
            ' below.
            If se_str <> Nothing And se_str <> "" Then
                where = "WHERE Customer.company_cd = ? and ( Customer.Customer_name like ? or "
                where = where & "Customer.Customer_name2 like ? ) and Customer.non_search_flg = '0' "
                paramValues.Add(ClsGloval.gs_company)
                paramValues.Add("%" & se_str & "%")
                paramValues.Add("%" & se_str & "%")

            End If

        ElseIf rb_kana.Checked Then

            If se_str <> Nothing And se_str <> "" Then
                where = "WHERE Customer.company_cd = ? and Customer.Customer_kana like ? and Customer.non_search_flg = '0' "
                paramValues.Add(ClsGloval.gs_company)
                paramValues.Add("%" & se_str & "%")
            End If

        ElseIf rb_tel.Checked Then

            If se_str <> Nothing And se_str <> "" Then
                ' Hyphens are stripped on both sides, so "0312345678" matches a stored
                ' "03-1234-5678" in the tel, keitai or tel2 columns.
                where = "WHERE Customer.company_cd = ? and ( replace( Customer.Customer_tel,'-','' ) like ? or "
                where = where & "replace( Customer.Customer_keitai, '-','') like ? or "
                where = where & "replace( Customer.Customer_tel2, '-','') like ? ) and Customer.non_search_flg = '0' "
                paramValues.Add(ClsGloval.gs_company)
                paramValues.Add("%" & se_str.Replace("-", "") & "%")
                paramValues.Add("%" & se_str.Replace("-", "") & "%")
                paramValues.Add("%" & se_str.Replace("-", "") & "%")
            End If

        ElseIf rb_add.Checked Then

            If se_str <> Nothing And se_str <> "" Then
                ' The three address parts are joined before the like test, so text that spans add1
                ' and add2 can still match. isnull keeps a null part from nulling the whole
                ' string.
                where = "WHERE Customer.company_cd = ? and isnull( Customer.Customer_add1, '' ) + isnull( Customer.Customer_add2, '' ) + isnull( Customer.Customer_add3, '' ) like ? and Customer.non_search_flg = '0' "
                paramValues.Add(ClsGloval.gs_company)
                paramValues.Add("%" & se_str & "%")
            End If

        ElseIf rb_company.Checked Then

            If se_str <> Nothing And se_str <> "" Then
                where = "WHERE Customer.company_cd = ? and Customer.Customer_name2 like ? and Customer.non_search_flg = '0' "
                paramValues.Add(ClsGloval.gs_company)
                paramValues.Add("%" & se_str & "%")
            End If

        End If

        ' With no usable search text, every searchable customer of the company is listed.
        If where = "" Then
            where = "WHERE Customer.company_cd = ? and Customer.non_search_flg = '0'"
            paramValues.Add(ClsGloval.gs_company)

        End If
        '呼び出し元がカスタマーの場合は請求フラグも見る
        If Me.ParentFrm = EnumParentFrm.Customer Then
            ' Appended after every where variant, including the fallback, so the Customer caller
            ' only ever sees billing customers.
            where = where & " and Customer.seikyu_flg = '1'"
        End If


        ' Ties on kana and name are broken by purchase count, highest first: the number of Buy
        ' rows whose seikyu_cd equals the customer id, with id last. The subquery's placeholder is
        ' the last one, which is why its value is added after all where values.
        order = " ORDER BY Customer.Customer_kana, Customer.Customer_name, "
        order = order & "( select Count(*) as kensu from Buy where Buy.company_cd = ? and "
        paramValues.Add(ClsGloval.gs_company)
        order = order & "Buy.seikyu_cd = Customer.Customer_id ) DESC, "
        order = order & "Customer.Customer_id"


        SQLCmd = sql & where & order
        Dim objConnection As New OleDbConnection()
        ' On connection failure the method returns before the Try, leaving the grid and the cursor
        ' unchanged.
        If Not cmn.modMSSSql.MSSSqlConnect(objConnection, True) Then
            Exit Sub
        End If
        '２次元用SQL発行用変数
        Try
        Using objCommand_rn As New OleDbCommand()
            objCommand_rn.Connection = objConnection
            objConnection.Open()
            objCommand_rn.CommandText = SQLCmd
            For Each paramValue As Object In paramValues
                ' The "?" name is ignored by OleDb; only the order in which values are added
                ' matters.
                objCommand_rn.Parameters.AddWithValue("?", paramValue)
            Next

            'スプレッド初期化
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Clearing before reading means an empty result leaves zero rows and no count row.
            fps_list.RowCount = 0
            'ステータスカーソル
            Me.Cursor = Cursors.WaitCursor


            '２次元用SQLデータリーダー
            Using rd_rn As OleDbDataReader = objCommand_rn.ExecuteReader()
                Dim i As Integer = 0
                ' With no rows, nothing is added, no count row appears and focus stays where it
                ' was.
                If rd_rn.HasRows Then

                    fp_list.SuspendLayout()               '一時的にレイアウトの更新をやめる（パフォーマンスを高める）
                    Dim model As DefaultSheetDataModel = DirectCast(fp_list.ActiveSheet.Models.Data, DefaultSheetDataModel)
                    While rd_rn.Read()
                        '行追加
                        model.AddRows(i, 1)
                        Dim zip_str As String = ""
                        Dim ll_custid As Long
                        ' Each row gets its own button cell showing the customer name; pressing it
                        ' reaches fp_list_ButtonClicked with column 0.
                        Dim sb_type As CellType.ButtonCellType = New CellType.ButtonCellType()
                        sb_type.ShadowSize = 3
                        sb_type.Text = CStr(BlankCheckValue(rd_rn.Item("Customer_name"), cmn.cmnModule.TypeS.Str))
                        fps_list.Cells(i, 0).CellType = sb_type
                        zip_str = CStr(BlankCheckValue(rd_rn.Item("Customer_zip"), cmn.cmnModule.TypeS.Str))

                        ' Inserts a hyphen after the third character, for example "1234567"
                        ' becomes "123-4567"; three characters or fewer are shown unchanged.
                        If zip_str.Length > 3 Then
                            model.SetValue(i, 1, zip_str.Substring(0, 3) & "-" & zip_str.Substring(3, zip_str.Length - 3))
                        Else
                            model.SetValue(i, 1, zip_str)
                        End If

                        model.SetValue(i, 2, BlankCheckValue(rd_rn.Item("Customer_add2"), cmn.cmnModule.TypeS.Str))
                        model.SetValue(i, 3, BlankCheckValue(rd_rn.Item("Customer_tel"), cmn.cmnModule.TypeS.Str))
                        model.SetValue(i, 4, BlankCheckValue(rd_rn.Item("Customer_name2"), cmn.cmnModule.TypeS.Str))
                        model.SetValue(i, 5, BlankCheckValue(rd_rn.Item("Customer_kana"), cmn.cmnModule.TypeS.Str))
                        model.SetValue(i, 6, BlankCheckValue(rd_rn.Item("Customer_add1"), cmn.cmnModule.TypeS.Str))
                        model.SetValue(i, 7, BlankCheckValue(rd_rn.Item("Customer_add3"), cmn.cmnModule.TypeS.Str))
                        model.SetValue(i, 8, BlankCheckValue(rd_rn.Item("Customer_fax"), cmn.cmnModule.TypeS.Str))

                        ' The id is stored twice: in column 9 as zero-padded display text, so 42
                        ' becomes "000042", and in column 13 as the raw Long that ue_select
                        ' returns. Column 14 repeats the name so that sorting by column 0 has a
                        ' value to use.
                        ll_custid = CLng(rd_rn.Item("Customer_id"))
                        model.SetValue(i, 9, ll_custid.ToString("000000"))
                        ' The three flags become True only for the exact value "1"; anything else
                        ' is False.
                        If rd_rn.Item("send_flg") = "1" Then
                            model.SetValue(i, 10, True)
                        Else
                            model.SetValue(i, 10, False)
                        End If
                        If rd_rn.Item("receive_flg") = "1" Then
                            model.SetValue(i, 11, True)
                        Else
                            model.SetValue(i, 11, False)
                        End If
                        If rd_rn.Item("seikyu_flg") = "1" Then
                            model.SetValue(i, 12, True)
                        Else
                            model.SetValue(i, 12, False)
                        End If

                        model.SetValue(i, 13, ll_custid)
                        model.SetValue(i, 14, BlankCheckValue(rd_rn.Item("Customer_name"), cmn.cmnModule.TypeS.Str))


                        ' colorcd comes from the priority join and is read as an HTML colour such
                        ' as "#FF0000". A value that cannot be parsed is ignored, and the row
                        ' keeps its default back colour.
                        If BlankCheckValue(rd_rn.Item("colorcd"), cmn.cmnModule.TypeS.Str) <> "" Then
                            Dim bgHexColor As String = ""
                            bgHexColor = rd_rn.Item("colorcd").ToString
                            Try
                                fps_list.Rows(i).BackColor = ColorTranslator.FromHtml(bgHexColor)
                            Catch ex As Exception

                            End Try
                        End If

                        i = i + 1
                    End While
                    fp_list.ResumeLayout(True)
                    ' Set Result
                    fps_list.AddRows(i, 1)
                    fps_list.Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    fps_list.Cells(i, 0).Value = "表示件数:"
                    fps_list.Cells(i, 0).Locked = True
                    fps_list.Cells(i, 1).ColumnSpan = 11
                    fps_list.Cells(i, 1).Value = i.ToString()
                    fps_list.FrozenTrailingRowCount = 1

                    Me.fp_list.Select()
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 1)
                    ' Activating column 1 and then column 0 leaves row 0's name button as the
                    ' active cell after a search.
                    fps_list.SetActiveCell(0, 0)

                End If
                'SQLデータリーダー＆コネクションのクローズ
            End Using
        End Using
        Finally
        ' Runs even when the reader throws, so the connection is always closed and disposed and
        ' the wait cursor restored.
        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If
        objConnection.Dispose()
        'ステータスアロー
        Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "選択処理"
    Private Sub ue_select(row As Integer)
        ' Rejects indexes out of range and the trailing count row, whose column 13 is empty. With
        ' 25 results, row 25 is ignored.
        If row < 0 OrElse row >= fps_list.RowCount OrElse fps_list.Cells(row, 13).Value Is Nothing Then
            Return
        End If
        il_id = fps_list.Cells(row, 13).Value
        is_name = fps_list.Cells(row, 14).Text
        '終了イベントを発生させる
        RaiseEvent Select_Customer(il_id, is_name)
        'IBに成功値を返す
        ib_rtc = True

        ' Close follows the event, so handlers of Select_Customer run while the form is still
        ' open.
        Me.Close()
    End Sub
#End Region

#Region "閉じる処理"
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
#End Region

#Region "抽出処理"
    Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click
        ue_query()
    End Sub
#End Region

#Region "データ設定処理"
    ''' <summary>
    ''' Each radio handler clears the text and the grid and sets the IME for that mode.
    ''' CheckedChanged also fires on the radio being unchecked, so switching modes runs two of these
    ''' handlers.
    ''' </summary>
    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged

        txb_data.Text = ""
        txb_data.ImeMode = ImeMode.Hiragana
        fps_list.Rows.Count = 0
        txb_data.Focus()

    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        txb_data.Text = ""
        txb_data.ImeMode = ImeMode.KatakanaHalf
        fps_list.Rows.Count = 0
        txb_data.Focus()
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        txb_data.Text = ""
        txb_data.ImeMode = ImeMode.Disable
        fps_list.Rows.Count = 0
        txb_data.Focus()
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        txb_data.Text = ""
        txb_data.ImeMode = ImeMode.Hiragana
        fps_list.Rows.Count = 0
        txb_data.Focus()
    End Sub

    Private Sub rb_company_CheckedChanged(sender As Object, e As EventArgs) Handles rb_company.CheckedChanged
        txb_data.Text = ""
        txb_data.ImeMode = ImeMode.Hiragana
        fps_list.Rows.Count = 0
        txb_data.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Mapping Enter to no action in the ancestor-of-focused map stops the spread consuming Enter,
    ''' so fp_list_KeyDown can treat it as select.
    ''' </summary>
    Private Sub EnterKeyOff()

        Dim inMap As New InputMap
        '''''スプレッドのEnterキーの機能をオフにする。
        inMap = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        inMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub
    ''' <summary>
    ''' Replaces the built-in sort: clears every column's indicator, then toggles the clicked one.
    ''' None or Descending becomes Ascending, and Ascending becomes Descending. Column 0 holds
    ''' button cells, so clicking it sorts by the name text in column 14.
    ''' </summary>
    Private Sub fp_list_AutoSortingColumn(sender As Object, e As AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn

        Dim sort As SortIndicator

        Dim colLoop As Integer
        e.Cancel = True
        sort = fps_list.Columns(e.Column).SortIndicator
        For colLoop = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(colLoop).SortIndicator = SortIndicator.None
        Next colLoop

        Dim sortInfoArr(0) As SortInfo
        If sort = FarPoint.Win.Spread.Model.SortIndicator.None Or sort = FarPoint.Win.Spread.Model.SortIndicator.Descending Then
            fps_list.Columns(e.Column).SortIndicator = SortIndicator.Ascending
            sortInfoArr(0) = New SortInfo(If(e.Column = 0, 14, e.Column), True)
        Else
            fps_list.Columns(e.Column).SortIndicator = SortIndicator.Descending
            sortInfoArr(0) = New SortInfo(If(e.Column = 0, 14, e.Column), False)
        End If

        fps_list.SortRange(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount, True, sortInfoArr)

        ' Resets the view-to-model index maps after sorting so that later row indexes refer to the
        ' rows as they now appear.
        fps_list.Models.ResetViewRowIndexes()
        fps_list.Models.ResetViewColumnIndexes()


    End Sub
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        ' KeyData matches Enter only with no modifier keys held.
        Select Case e.KeyData
            Case Keys.Enter
                ue_select(fps_list.ActiveRowIndex)
        End Select
    End Sub
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                ue_select(e.Row)
        End Select

    End Sub
    ''' <summary>
    ''' Header clicks are ignored so that sorting does not move the active row; a click on any data
    ''' cell makes that row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        If CBool(e.RowHeader) = True Then
            Return
        End If
        If CBool(e.ColumnHeader) = True Then
            Return
        End If
        fps_list.ActiveRowIndex = e.Row
    End Sub
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        Dim nowRows As Integer
        Dim nowCol As Integer

        '選択行取得
        nowRows = fp_list.ActiveSheet.ActiveRowIndex

        ' 選択列取得
        nowCol = fp_list.ActiveSheet.ActiveColumnIndex
        'ボタンクリック処理
        If isFirstTime Then
            ' Runs only on the first edit-mode entry after Load; isFirstTime is cleared below and
            ' ue_query does not set it again. The button's editing control then takes focus.
            If TypeOf fp_list.ActiveSheet.GetCellType(nowRows, nowCol) Is CellType.ButtonCellType Then
                CType(fp_list.EditingControl, FarPoint.Win.FpButton).Select()
            End If
        End If
        '初回フラグ
        isFirstTime = False
    End Sub
    ''' <summary>
    ''' Only raises the event; the form stays open and nothing is returned through il_id.
    ''' </summary>
    Private Sub cb_newSeikyu_Click(sender As Object, e As EventArgs) Handles cb_newSeikyu.Click
        '請求先新規モード
        RaiseEvent NewCustMode()
    End Sub
    ''' <summary>
    ''' id is declared String, so ue_select's Long id is converted when the event is raised.
    ''' </summary>
    Public Event Select_Customer(id As String, name As String)
    Public Event NewCustMode()

    Private Sub txb_data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txb_data.KeyPress
        ' Enter in the search box runs the query directly.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ue_query()
        End If
    End Sub

    ''' <summary>
    ''' Returns whatever SetValue last stored in ClsGloval.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Defaults to Uketuke, so the billing-only filter and the hidden new-billing button apply only
    ''' when a caller sets Customer.
    ''' </summary>
    Private ParentFrm_ As EnumParentFrm = EnumParentFrm.Uketuke

    ''' <summary>
    ''' このフォームの呼び出し元
    ''' </summary>
    ''' <value>EnumParentFrm列挙体</value>
    ''' <returns>EnumParentFrm列挙体</returns>
    ''' <remarks></remarks>
    Public Property ParentFrm As EnumParentFrm
        Get
            Return ParentFrm_
        End Get
        Set(value As EnumParentFrm)
            ParentFrm_ = value
        End Set
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' DirectCast throws InvalidCastException unless val is a cls.Cls_GlovalValiable.
        ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
    End Sub
End Class
