' Lets the user look up a customer and hands the chosen one back to the caller. On load, the
' search mode comes from an INI setting, and an initial query runs on the name and phone already
' held in is_name and is_tel. Later searches run from the query button or Enter in txb_data, with
' a parameterized WHERE clause chosen by the checked radio button. ue_query fills fps_list with
' one row per customer plus a frozen count row. ue_select copies the picked row into the public
' fields, raises Select_Customer, sets ib_rtc and closes the form when ib_close is True.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports Plugin

Public Class FrmLookupCust
    ''' <summary>
    ''' Set True only in ue_select after a row is picked, so it stays False when the form closes any
    ''' other way.
    ''' </summary>
    Public ib_rtc As Boolean = False     'Return code
    ''' <summary>
    ''' Filled from column 13 of the picked row, which holds the raw Customer_id.
    ''' </summary>
    Public il_id As Long
    ''' <summary>
    ''' Serves as input and output: the initial query compares it to Customer_name with all spaces
    ''' removed, and ue_select overwrites it from column 14.
    ''' </summary>
    Public is_name As String = ""
    ''' <summary>
    ''' Read only by the rb_todoke branch of ue_query, where a value of 0 skips that branch's
    ''' filter.
    ''' </summary>
    Public il_irai_id As Long
    ''' <summary>
    ''' Filled by ue_select from column 6, which ue_query loads from Customer_add1.
    ''' </summary>
    Public is_add1 As String = ""
    Private gs_selectforecolor As Color = New Color     ' #Select_Color h701
    Private gs_selectbackcolor As Color = New Color     ' #Select_Color  　h701
    Public is_search As String = "" 'h8019
    Public ls_where As String = ""
    ''' <summary>
    ''' When False, ue_select still raises the event and sets ib_rtc but leaves the form open.
    ''' </summary>
    Public ib_close As Boolean = True  '2014.10.17
    ''' <summary>
    ''' True from Load until a user search or the grid's first edit-mode entry; it makes ue_query
    ''' use the exact-match filter and makes fp_list_EditModeOn focus the button cell.
    ''' </summary>
    Public isFirstTime As Boolean = False
    ''' <summary>
    ''' Compared as given against Customer_tel and Customer_keitai with hyphens removed from the
    ''' column side only, so a value containing hyphens matches no row.
    ''' </summary>
    Public is_tel As String = ""

    'お客様検索時
    Public Event Select_Customer(ByVal id As String, ByVal name As String, ByVal add1 As String)

    '2014.10.09
    Private Sub FrmLookupCust_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Losing activation closes the form, so switching windows dismisses the lookup with ib_rtc
        ' still False.
        Me.Close()
    End Sub

    Private Sub FrmLookupCust_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                ' Down arrow sends focus into the result grid.
                fp_list.Select()
        End Select
    End Sub

    Private Sub FrmLookupCust_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '▼サイズ変更
        If gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If
        '▲

        isFirstTime = True  '2015.02.03

        ' Keeps the active cell in edit mode, so fp_list.EditingControl exists and is the FpButton
        ' that fp_list_EditModeOn casts to.
        fp_list.EditModePermanent = True

        ' Enter must not trigger the grid's default action, so that fp_list_KeyDown can use it to
        ' pick the active row.
        EnterKeyOff()


        fps_list.Rows.Count = 0 '20150205
        '2014.03.13
        For Each ctl As Control In pnl_header.Controls
            Dim typeName As String = ctl.GetType.Name
            Select Case typeName
                Case "TextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        ' Columns 1 to 12 are locked, leaving column 0 as the button column; columns 13 and 14 are
        ' not locked here.
        For i As Integer = 1 To 12
            fps_list.Columns(i).Locked = True
        Next

        ' With rb_todoke hidden, the user cannot choose that search mode on this form.
        rb_todoke.Visible = False
        rb_tel.Focus()

        'h8019
        Dim searchflg As String = "0"
        ' searchflg starts as "0", so any value other than "1" or "2" selects phone search.
        Call cmnModule.GetIniFile(gs_inipath, "TYUMONSYO", "searchflg", searchflg)

        ' Setting Checked fires the matching CheckedChanged handler, which clears txb_data and the
        ' grid before the initial query below.
        Select Case searchflg
            Case "1"
                rb_kana.Checked = True
                txb_data.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
            Case "2"
                rb_name.Checked = True
                txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana
            Case Else
                rb_tel.Checked = True
                txb_data.ImeMode = Windows.Forms.ImeMode.Off
        End Select

        txb_data.Select()
        fps_list.SetActiveCell(0, 0)
        ' isFirstTime was set True above, so Load always finishes with the exact-match query on
        ' is_name and is_tel.
        If isFirstTime = True Then ue_query()   '2015.02.03

    End Sub

    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)

        'エンターキー押下で次のフィールドに移動
        If e.KeyChar = Chr(Keys.Enter) Then

            ' Moves to the next tab stop in tab order and wraps at the end; a TextBox reached this
            ' way has its text fully selected.
            Dim r As Boolean = SelectNextControl(Me.ActiveControl, True, True, True, True)

            Dim typeName As String = ActiveControl.GetType.Name
            Select Case typeName
                Case "TextBox"
                    'Addhandlerを設定したTEXTBOX　KEYINPUTを書く　ALL SELECT
                    CType(ActiveControl, TextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the SQL, binds values in the same order as the ? markers because OleDb parameters are
    ''' positional, then rebuilds the whole grid from the reader.
    ''' </summary>
    Private Sub ue_query()

        Dim strSQL As String
        Dim ds_opt As New DataSet   '2015.02.02
        Dim str_col As String = ""
        Dim wstr As String = ""
        Dim prms As New List(Of String)

        '2015.02.02
        '-------------------------------------------------------------------------------
        ' SQL文を作成しながら、必要な箇所をデータ入力状況に応じて絞り込む
        '-------------------------------------------------------------------------------
        str_col = txb_data.Text.Trim() 'h8019
        strSQL = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, "
        strSQL = strSQL & "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, "
        strSQL = strSQL & "Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, Customer.receive_flg, "
        strSQL = strSQL & "Customer.seikyu_flg "
        strSQL = strSQL & "FROM Customer "

        ' isFirstTime is cleared in fp_list_EditModeOn and before a user-started search, so only
        ' the initial query uses this exact-match filter.
        If isFirstTime = True Then  '2015.02.03
            '-------------------------------------------------------------------------------
            ' 初期表示時はデータを検索した結果をすべて表示する
            '-------------------------------------------------------------------------------
            wstr = "WHERE Customer.company_cd = ? and Customer.non_search_flg = '0' " '2015.01.13 非検索対象なし
            prms.Add(gs_company)
            ' Full-width and half-width spaces are stripped from the column, so the stored name
            ' "Yamada Taro" matches an is_name of "YamadaTaro".
            wstr = wstr & "and replace( replace( Customer.Customer_name, '　', ' '), ' ', '' ) = ? " '20150205
            prms.Add(is_name)
            wstr = wstr & "and ( replace( Customer.Customer_tel, '-','') = ? or replace( Customer.Customer_keitai, '-','') = ? )" '2015.01.13 検索対象を携帯番号まで拡大
            prms.Add(is_tel)
            prms.Add(is_tel)

        Else
            '-------------------------------------------------------------------------------
            ' データ検索時は指定された条件でデータを絞込む
            '-------------------------------------------------------------------------------
            If rb_name.Checked = True Then
                ' In VB, comparing a String with Nothing treats Nothing as "", so blank input
                ' leaves wstr empty and falls through to the company-only filter.
                If str_col <> Nothing And str_col <> "" Then
                    wstr = "WHERE Customer.company_cd = ? and ( Customer.Customer_name like ? or "
                    wstr = wstr & "Customer.Customer_name2 like ? ) and Customer.non_search_flg = '0' "
                    prms.Add(gs_company)
                    prms.Add("%" & str_col & "%")
                    prms.Add("%" & str_col & "%")
                End If
            ElseIf rb_kana.Checked = True Then
                If str_col <> Nothing And str_col <> "" Then
                    wstr = "WHERE Customer.company_cd = ? and Customer.Customer_kana like ? and Customer.non_search_flg = '0' "
                    prms.Add(gs_company)
                    prms.Add("%" & str_col & "%")
                End If
            ElseIf rb_tel.Checked = True Then
                If str_col <> Nothing And str_col <> "" Then
                    wstr = "WHERE Customer.company_cd = ? and ( replace( Customer.Customer_tel, '-','') like ? or replace( Customer.Customer_keitai, '-','') like ? ) and Customer.non_search_flg = '0' " '2015.01.13 検索対象を携帯番号まで拡大
                    prms.Add(gs_company)
                    ' Hyphens are removed from the input too, so "03-12" becomes "%0312%" and
                    ' matches numbers stored with or without hyphens.
                    prms.Add("%" & str_col.Replace("-", "") & "%")
                    prms.Add("%" & str_col.Replace("-", "") & "%")
                End If
            ElseIf rb_add.Checked = True Then
                If str_col <> Nothing And str_col <> "" Then
                    ' The three address parts are joined, with NULL parts read as empty, so a
                    ' search term can span the boundary between two parts.
                    wstr = "WHERE Customer.company_cd = ? and isnull( Customer.Customer_add1, '' ) + isnull( Customer.Customer_add2, '' ) + isnull( Customer.Customer_add3, '' ) like ? and Customer.non_search_flg = '0' "
                    prms.Add(gs_company)
                    prms.Add("%" & str_col & "%")
                End If
            ElseIf rb_memo.Checked = True Then
                If str_col <> Nothing And str_col <> "" Then
                    wstr = "WHERE Customer.company_cd = ? and ( ( Customer.cust_memo like ? ) OR ( Customer.cust_memo2 like ? ) ) and Customer.non_search_flg = '0' "
                    prms.Add(gs_company)
                    prms.Add("%" & str_col & "%")
                    prms.Add("%" & str_col & "%")
                End If
            ElseIf rb_todoke.Checked = True Then
                If il_irai_id <> Nothing And il_irai_id <> Nothing Then
                    wstr = "WHERE Customer.company_cd = ? and replace( Customer.Customer_tel, '-','') like ? "
                    prms.Add(gs_company)
                    prms.Add("%" & str_col & "%")
                    wstr = wstr & " and Customer.Customer_id in (  SELECT Combination.Todoke_id  "
                    wstr = wstr & " FROM Combination  "
                    wstr = wstr & " WHERE ( Combination.Irainin_id = " & il_irai_id.ToString & " ) AND  "
                    wstr = wstr & "( Combination.company_cd = ?))  and Customer.non_search_flg = '0'" '2015.01.13 非検索対象なし
                    prms.Add(gs_company)
                End If

            End If

            ' No branch produced a filter, which means the input was empty, so every searchable
            ' customer of the company is listed.
            If wstr = "" Then
                wstr = "WHERE Customer.company_cd = ? and Customer.non_search_flg = '0'" '2015.01.13 非検索対象なし
                prms.Add(gs_company)
            End If

        End If

        strSQL = strSQL & wstr
        strSQL = strSQL & " ORDER BY Customer.Customer_kana, Customer.Customer_name, Customer.Customer_id" '2015.02.04
        ' クエリー発行
        Dim cn As New OleDb.OleDbConnection
        ' When the connection cannot be prepared, the method returns and the grid is left as it
        ' was.
        If MSSSqlConnect(gs_inipath, cn) = False Then Return  '2015.02.02

        '2013.10.02
        Try
        Using cm As New OleDb.OleDbCommand
            cm.Connection = cn
            cn.Open()
            cm.CommandText = strSQL
            For Each prm As String In prms
                ' A Nothing value, such as an unset is_name, is bound as "".
                cm.Parameters.AddWithValue("?", If(prm, ""))
            Next

            '2013.10.02
            Using dr As OleDb.OleDbDataReader = cm.ExecuteReader
                Dim i As Integer = 0
                Dim wcode As String = ""
                Dim bcode As Long

                ' The grid is emptied before reading, so a query with no rows leaves an empty grid
                ' with no count row.
                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0
                fps_list.RowCount = 0

                Cursor = Cursors.WaitCursor

                If dr.HasRows = True Then
                    fp_list.SuspendLayout()

                    Dim dtm As Model.DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, Model.DefaultSheetDataModel)
                    Dim sdm As Model.DefaultSheetStyleModel = CType(fp_list.ActiveSheet.Models.Style, Model.DefaultSheetStyleModel)
                    Dim sih As StyleInfo = fp_list.NamedStyles.Find("buttonstyle")

                    Do Until dr.Read = False
                        ' Each row gets its own button cell captioned with the customer name, and
                        ' ButtonClicked on column 0 turns that button into the selection action.
                        dtm.AddRows(i, 1)
                        Dim ctl As New FarPoint.Win.Spread.CellType.ButtonCellType
                        ctl.ShadowSize = 3
                        ctl.Text = BlankCheckValue(dr("Customer_name"), TypeS.Str)


                        fps_list.Cells(i, 0).CellType = ctl

                        dtm.SetValue(i, 0, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        wcode = BlankCheckValue(dr("Customer_zip"), TypeS.Str)
                        ' A zip longer than three characters gets a hyphen after the third, so
                        ' "1234567" becomes "123-4567"; shorter values are shown unchanged.
                        If wcode.Length > 3 Then
                            dtm.SetValue(i, 1, wcode.Substring(0, 3) & "-" & wcode.Substring(3, (wcode.Length) - 3))

                        Else
                            dtm.SetValue(i, 1, wcode)

                        End If

                        '20130918
                        dtm.SetValue(i, 2, BlankCheckValue(dr("Customer_add2"), TypeS.Str))
                        dtm.SetValue(i, 3, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                        dtm.SetValue(i, 4, BlankCheckValue(dr("Customer_name2"), TypeS.Str))
                        dtm.SetValue(i, 5, BlankCheckValue(dr("Customer_kana"), TypeS.Str))
                        dtm.SetValue(i, 6, BlankCheckValue(dr("Customer_add1"), TypeS.Str))
                        dtm.SetValue(i, 7, BlankCheckValue(dr("Customer_add3"), TypeS.Str))
                        dtm.SetValue(i, 8, BlankCheckValue(dr("Customer_fax"), TypeS.Str))
                        ' Column 9 shows the id padded to six digits, e.g. 42 becomes "000042",
                        ' while column 13 keeps the raw number that ue_select reads.
                        bcode = dr("Customer_id")
                        dtm.SetValue(i, 9, bcode.ToString("000000"))

                        ' Each flag becomes a Boolean; any value other than "1" gives False.
                        If dr("send_flg") = "1" Then
                            dtm.SetValue(i, 10, True)
                        Else
                            dtm.SetValue(i, 10, False)
                        End If

                        If dr("receive_flg") = "1" Then
                            dtm.SetValue(i, 11, True)
                        Else
                            dtm.SetValue(i, 11, False)
                        End If

                        If dr("seikyu_flg") = "1" Then
                            dtm.SetValue(i, 12, True)
                        Else
                            dtm.SetValue(i, 12, False)
                        End If

                        dtm.SetValue(i, 13, bcode)
                        ' Column 14 repeats the name so that ue_select can return it regardless of
                        ' column 0's button cell.
                        dtm.SetValue(i, 14, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        i = i + 1
                    Loop
                    fp_list.ResumeLayout(True)
                    ' i now equals the number of customers read, so the count row sits directly
                    ' below them, e.g. 25 customers put "25" in row 25; it stays pinned at the
                    ' bottom as the one frozen trailing row.
                    fps_list.AddRows(i, 1)
                    fps_list.Cells(i, 0).HorizontalAlignment = CellHorizontalAlignment.Right
                    fps_list.Cells(i, 0).Value = "表示件数:"
                    fps_list.Cells(i, 0).Locked = True
                    fps_list.Cells(i, 1).ColumnSpan = 11
                    fps_list.Cells(i, 1).Value = i.ToString
                    fps_list.FrozenTrailingRowCount = 1
                    fp_list.Select()
                    fps_list.ActiveRowIndex = 0
                    ' The active cell moves to column 1 and then back to column 0, ending on the
                    ' first customer's button cell.
                    fps_list.SetActiveCell(0, 1)
                    fps_list.SetActiveCell(0, 0)

                End If

            End Using

        End Using
        Finally
            ' Runs even when the reader throws, so the connection is always closed and disposed
            ' and the wait cursor is reset.
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()

            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Rows are picked either by Enter on the active row or by clicking the button in column 0.
    ''' </summary>
    Private Sub ue_select(ByVal row As Integer)

        ' The count row has nothing in column 13, so it is not selectable.
        If fps_list.Cells(row, 13).Value Is Nothing Then Exit Sub
        ' The count row has no value in column 13, so the check above keeps it from being
        ' selected.
        il_id = CLng(fps_list.Cells(row, 13).Value)    '20150205
        is_name = fps_list.Cells(row, 14).Text
        is_add1 = fps_list.Cells(row, 6).Text
        ' The event's id parameter is a String, so il_id is converted when it is passed.
        RaiseEvent Select_Customer(il_id, is_name, is_add1)

        ib_rtc = True        'Return code
        '2014.10.17
        If ib_close Then Me.Close()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click

        ' Clearing the flag first makes ue_query use the radio-button filter rather than the exact
        ' match.
        isFirstTime = False
        ue_query()

    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged

        ' Each mode change clears the input and the old results and sets the IME mode suited to
        ' that field.
        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana
        fps_list.Rows.Count = 0

        txb_data.Focus()

    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged

        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
        fps_list.Rows.Count = 0
        txb_data.Focus()

    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged

        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Disable
        fps_list.Rows.Count = 0
        txb_data.Focus()

    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged

        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana
        fps_list.Rows.Count = 0
        txb_data.Focus()

    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged

        ' Unlike the other modes, this one does not move focus back to txb_data.
        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Disable
        fps_list.Rows.Count = 0

    End Sub

    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged

        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana
        fps_list.Rows.Count = 0
        txb_data.Focus()

    End Sub

    Private Sub EnterKeyOff()

        Dim im As InputMap = New InputMap
        ' The Enter mapping is changed in the map used while focus is inside the grid.
        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)

    End Sub

    Private Sub fp_list_AutoSortingColumn(sender As Object, e As AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn

        ' The built-in sort is cancelled and replaced with a one-column toggle: ascending unless
        ' the column was already ascending, in which case descending. All other column indicators
        ' are cleared.
        e.Cancel = True
        Dim si As Model.SortIndicator = fps_list.Columns(e.Column).SortIndicator

        Dim i As Integer
        For i = 0 To fps_list.ColumnCount - 1
            fps_list.Columns(i).SortIndicator = Model.SortIndicator.None
        Next

        Dim s As SortInfo()
        s = New SortInfo(0) {}

        If (si = Model.SortIndicator.None) Or (si = Model.SortIndicator.Descending) Then
            fps_list.Columns(e.Column).SortIndicator = Model.SortIndicator.Ascending
            s(0) = New SortInfo(e.Column, True)
        Else
            fps_list.Columns(e.Column).SortIndicator = Model.SortIndicator.Descending
            s(0) = New SortInfo(e.Column, False)
        End If

        ' The sort covers rows 0 to RowCount-1 across all columns, using the single key in s.
        fps_list.SortRange(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount, True, s)
        fps_list.Models.ResetViewRowIndexes()
        fps_list.Models.ResetViewColumnIndexes()

    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData

            Case Keys.Enter
                ' This fires because EnterKeyOff removed the grid's own Enter action.
                ue_select(fps_list.ActiveRowIndex)

        End Select

    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' Only buttons in column 0 select a customer.
        Select Case e.Column
            Case 0
                ue_select(e.Row)
        End Select

    End Sub

    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored; any other click makes that row active, so a following Enter
        ' picks it.
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        'ボタンセルがアクティブになった場合の処理
        Dim intRow As Integer, intCol As Integer

        '現在のセル位置を取得する
        intRow = fp_list.ActiveSheet.ActiveRowIndex
        intCol = fp_list.ActiveSheet.ActiveColumnIndex

        '初回のみ、セルタイプがボタンの場合
        If isFirstTime = True AndAlso TypeOf fp_list.ActiveSheet.GetCellType(intRow, intCol) Is _
           FarPoint.Win.Spread.CellType.ButtonCellType Then
            'セルをクリックしたとき、ボタンにfocusを移す()。
            Dim button As FarPoint.Win.FpButton = _
                DirectCast(fp_list.EditingControl, FarPoint.Win.FpButton)
            button.Select()
        End If

        isFirstTime = False

    End Sub

    '20141029 h8019
    Private Sub txb_data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txb_data.KeyPress
        ' Enter in the search box starts a user search with the current radio-button filter.
        If e.KeyChar = vbCr Then
            isFirstTime = False
            ue_query()
        End If
    End Sub
End Class
