' A customer lookup dialog that searches the Customer table and hands the chosen row back to its
' caller. Load reads ii_custkbn and is_search, which the caller sets beforehand, and uses them to
' preset the search mode and caption and to decide whether ue_query runs at once. ue_query builds
' the SQL from the checked radio button and the search text, then fills the spread sheet one row
' per record and appends a frozen row that shows the row count. It then runs the same SQL again
' for customers flagged as excluded from search and shows how many there are in lbl_taisyonin.
' Pressing Enter on a row, or clicking the name button in column 0, calls ue_select, which fills
' the public return fields, raises Select_Customer and closes the form unless ib_close is False.
Imports System.Data.OleDb
Imports cls.Cls_GlovalValiable
Imports cmn
Imports cmn.modMSSSql
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn.cmnModule

Public Class FrmLookupCust
    Implements cls.If_plugin

    '依頼主登録で使用
    Public ib_rtc As Boolean = False '呼び出し元に戻り値を返す  True:返す  False:返さない
    ''' <summary>
    ''' Chooses the preset radio button and the caption in Load, and whether a query runs on open.
    ''' In ue_query it also decides whether the sort counts Buy_detail rows or Buy rows.
    ''' </summary>
    Public ii_custkbn As EnumSearchType
    ''' <summary>
    ''' Set by ue_select from the hidden numeric id in column 13 of the chosen row.
    ''' </summary>
    Public il_id As Long '返り値 id
    Public is_name As String = "" '返り値 name
    ''' <summary>
    ''' Read only by the rb_todoke branch of ue_query, which limits results to the Combination
    ''' entries of this requester. When it is zero, that branch adds no filter and the company-wide
    ''' default applies.
    ''' </summary>
    Public il_irai_id As Long '依頼主id 届け先の場合
    ''' <summary>
    ''' Set by ue_select from column 6, which holds Customer_add1.
    ''' </summary>
    Public is_add1 As String = ""
    ''' <summary>
    ''' Filled together with gs_selectbackcolor by GetSelectionColor in Load, then applied to the
    ''' sheet's selection style.
    ''' </summary>
    Private gs_selectforecolor As System.Drawing.Color = Nothing '文字変更色
    Private gs_selectbackcolor As System.Drawing.Color = Nothing '背景色

    '20210411 【指示書_問合わせ内容】　確認事項 No.179
    '戻り時のシーク虫食い発生によるシーク位置変更　RedmineNo.98
    Public is_search As String = ""
    Public ls_where As String = ""

    ''' <summary>
    ''' When False, ue_select raises the event and sets ib_rtc but leaves the form open.
    ''' </summary>
    Public ib_close As Boolean = True

    ''' <summary>
    ''' Set to True in Load and cleared by the first EditModeOn, so only the first entry into edit
    ''' mode gives focus to the button control.
    ''' </summary>
    Public isFirstTime As Boolean = False

    ''' <summary>
    ''' The form closes as soon as it loses activation. FormClosing still runs, so the window size
    ''' is saved either way.
    ''' </summary>
    Private Sub FrmLookupCust_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Close()
    End Sub

    Private Sub FrmLookupCust_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                fp_list.Select()
        End Select
    End Sub

    ''' <summary>
    ''' The statements run in order: size and colours, then the CTI switch, then the handlers and
    ''' locks, then the mode-specific preset or query.
    ''' </summary>
    Private Sub FrmLookupCust_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        ' Restores the size saved by FormClosing.
        Me.Size = My.Settings.lookupsize

        cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)  '会社ごとの選択色を設定

        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Dim ls_ctisetting As String = "0"
        ' When the INI value CTI/CTI is "1", the hidden-customer count label and its caption are
        ' hidden. Any other value shows them.
        cmnModule.GetIniFile("CTI", "CTI", ls_ctisetting)

        If ls_ctisetting = "1" Then
            lbl_taisyonin.Visible = False
            Label1.Visible = False
        Else
            lbl_taisyonin.Visible = True
            Label1.Visible = True
        End If

        isFirstTime = True

        ' Keeping cells in edit mode leaves the button in column 0 live. EnterKeyOff stops Enter
        ' from moving the active cell, so fp_list_KeyDown can treat Enter as a selection.
        fp_list.EditModePermanent = True
        EnterKeyOff()

        'この画面を開いた時の一覧数を0件にする
        fps_list.Rows.Count = 0

        Dim oControl As Object
        Dim sClassName As String

        ' Only direct children of pnl_header are scanned, and the match is on the exact type name,
        ' so subclasses and nested controls get no Enter-to-next handler.
        For Each oControl In Me.pnl_header.Controls
            sClassName = oControl.GetType.Name
            Select Case sClassName
                Case "TextBox"
                    Dim tb As TextBox = CType(oControl, TextBox)
                    AddHandler tb.KeyPress, AddressOf Me.conKeyPress
                Case "RadioButton"
                    Dim tb As RadioButton = CType(oControl, RadioButton)
                    AddHandler tb.KeyPress, AddressOf Me.conKeyPress
                Case Else
            End Select
        Next

        ' Columns 1 to 12 are read-only. Column 0 stays unlocked so its name button can be
        ' pressed.
        For i As Integer = 1 To 12
            fps_list.Columns(i).Locked = True
        Next
        '依頼主データを対象とした場合
        If ii_custkbn = EnumSearchType.IraiDefSearch Then
            rb_todoke.Visible = False
            rb_tel.Focus()
            Dim ls_search As String = "0"
            cmnModule.GetIniFile("TYUMONSYO", "searchflg", ls_search)

            Select Case ls_search '注文書画面の設定値 デフォルト検索内容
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
            '届け先データを対象とした場合
        ElseIf ii_custkbn = EnumSearchType.IraiTodokeSearch Then
            Me.Text = "届け先一覧検索"
            rb_todoke.Checked = True
            '依頼主に対する届け先一覧を表示
            ue_query()
        ElseIf ii_custkbn = EnumSearchType.TodokeTelSearch Then
            Me.Text = "届け先一覧検索"
            ' Checked is set before Text because each CheckedChanged handler clears txb_data. In
            ' the opposite order the query would run with empty text.
            rb_tel.Checked = True
            txb_data.Text = is_search
            ue_query()
        ElseIf ii_custkbn = EnumSearchType.IraiTelSearch Then
            Me.Text = "依頼主一覧検索"
            rb_todoke.Visible = False
            rb_tel.Checked = True
            txb_data.Text = is_search
            ue_query()
        ElseIf ii_custkbn = EnumSearchType.CustTelSearch Then
            Me.Text = "お客様検索"
            rb_todoke.Visible = False
            rb_tel.Checked = True
            txb_data.Text = is_search
            ue_query()
        ElseIf ii_custkbn = EnumSearchType.CustKanaSearch Then
            Me.Text = "お客様検索"
            rb_todoke.Visible = False
            rb_kana.Checked = True
            txb_data.Text = is_search
            ue_query()
        ElseIf ii_custkbn = EnumSearchType.CustNameSearch Then
            Me.Text = "お客様検索"
            rb_todoke.Visible = False
            rb_name.Checked = True
            txb_data.Text = is_search
            ue_query()
        ElseIf ii_custkbn = EnumSearchType.CustMemoSearch Then
            Me.Text = "お客様検索"
            rb_todoke.Visible = False
            rb_memo.Checked = True
            txb_data.Text = is_search
            ue_query()
        End If

        txb_data.Select()

        ' Leaves the first cell active in case ue_query filled the sheet.
        fps_list.SetActiveCell(0, 0)

    End Sub

    ''' <summary>
    ''' On Enter, focus moves forward to the next tab stop, including nested controls and wrapping
    ''' at the end. If the new control is a TextBox, its text is selected so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim ret As Boolean = False
            '次のコントロールにフォーカスを移す
            ret = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            '移ったコントロールがテキストボックスなら
            Select Case Me.ActiveControl.GetType.Name
                Case "TextBox"
                    Dim tb As TextBox = CType(Me.ActiveControl, TextBox)
                    tb.SelectAll()
                Case Else
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the whole result list from the database on every call. It runs from Load, from the
    ''' query button and from Enter in txb_data.
    ''' </summary>
    Private Sub ue_query()

        Dim ls_sql As String
        Dim ls_where As String
        Dim ls_data As String
        Dim ds As DataSet = New DataSet

        ls_data = ""
        ls_where = ""

        ' Trimmed, and single quotes are doubled so the text can sit inside the SQL string
        ' literals below. For example O'Neil becomes O''Neil.
        ls_data = Me.txb_data.Text.Trim().Replace("'", "''")

        ls_sql = "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, "
        ls_sql = ls_sql & "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, "
        '2021/03/25 FAX追加
        ls_sql = ls_sql & "Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, Customer.receive_flg, "
        ls_sql = ls_sql & "Customer.seikyu_flg, m_priority.colorcd FROM Customer LEFT OUTER JOIN m_priority ON "
        ls_sql = ls_sql & "Customer.company_cd = m_priority.company_cd and Customer.priority_cd = m_priority.priority_cd "

        ' Each mode adds a company filter, a partial LIKE match and non_search_flg = '0'. Empty
        ' text leaves ls_where empty, and the fallback below applies instead.
        If rb_name.Checked Then
            If ls_data <> Nothing And ls_data <> "" Then
                ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company _
                    & "' and ( " _
                    & "Customer.Customer_name like '%" & ls_data & "%' or " _
                    & "Customer.Customer_name2 like '%" & ls_data & "%' ) and Customer.non_search_flg = '0' "
            End If
        ElseIf rb_kana.Checked Then
            If ls_data <> Nothing And ls_data <> "" Then
                ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company _
                     & "' and Customer.Customer_kana like '%" & ls_data & "%' and Customer.non_search_flg = '0' "
            End If
        ElseIf rb_tel.Checked Then
            ' Hyphens are removed from both the input and the stored numbers. For example
            ' "03-1234" becomes "031234" and matches a stored "03-1234-5678" in the telephone,
            ' mobile or second telephone column.
            If ls_data <> Nothing And ls_data <> "" Then
                ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company _
                    & "' and ( " _
                     & "replace( Customer.Customer_tel, '-','') like '%" & ls_data.Replace("-", "") & "%' or " _
                     & "replace( Customer.Customer_keitai, '-','') like '%" & ls_data.Replace("-", "") & "%' or " _
                     & "replace( Customer.Customer_tel2, '-','') like '%" & ls_data.Replace("-", "") & "%' ) and Customer.non_search_flg = '0' "
            End If
        ElseIf rb_add.Checked Then
            If ls_data <> Nothing And ls_data <> "" Then
                ' ISNULL keeps one NULL address part from nulling the whole concatenation, so a
                ' search term can span the boundary between add1, add2 and add3.
                ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company _
                    & "' and isnull( Customer.Customer_add1, '' ) + isnull( Customer.Customer_add2, '' ) + isnull( Customer.Customer_add3, '' ) like '%" & ls_data & "%' and Customer.non_search_flg = '0' "
            End If
        ElseIf rb_memo.Checked Then
            If ls_data <> Nothing And ls_data <> "" Then
                ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company _
                    & "' and ( ( Customer.cust_memo like '%" & ls_data & "%' ) OR ( Customer.cust_memo2 like '%" & ls_data & "%' ) ) and Customer.non_search_flg = '0' "
            End If
        ElseIf rb_todoke.Checked Then
            If il_irai_id <> Nothing And il_irai_id <> Nothing Then
                ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company
                ls_where = ls_where & "' and replace( Customer.Customer_tel, '-','') like '%" & ls_data & "%' "
                ls_where = ls_where & " and Customer.Customer_id in (  SELECT Combination.Todoke_id  "
                ls_where = ls_where & " FROM Combination  "
                ls_where = ls_where & " WHERE ( Combination.Irainin_id = " & il_irai_id.ToString() & " ) AND  "
                ls_where = ls_where & "( Combination.company_cd = '" & ClsGloval.gs_company & "'))  and Customer.non_search_flg = '0'"
            End If
        End If

        ' With no search text, every searchable customer of the company is listed.
        If ls_where = "" Then
            ls_where = "WHERE Customer.company_cd = '" & ClsGloval.gs_company & "' and Customer.non_search_flg = '0'"
        End If
        ' The sort is by kana, then name, then purchase count descending, and finally by id so
        ' that ties come out in a stable order.
        ls_sql = ls_sql & ls_where & " ORDER BY Customer.Customer_kana, Customer.Customer_name, "

        ' Delivery-address searches count a customer's Buy_detail rows; all other searches count
        ' Buy rows. Among equal kana and name, the more frequently used customer comes first.
        Select Case ii_custkbn
            Case EnumSearchType.IraiTodokeSearch, EnumSearchType.TodokeTelSearch
                ls_sql = ls_sql & "( select Count(*) as kensu from Buy_detail where Company_cd = '" & ClsGloval.gs_company & "' and "
                ls_sql = ls_sql & "Buy_detail.Customer_id = Customer.Customer_id ) DESC, "
            Case Else
                ls_sql = ls_sql & "( select Count(*) as kensu from Buy where Buy.Company_cd = '" & ClsGloval.gs_company & "' and "
                ls_sql = ls_sql & "Buy.Customer_id = Customer.Customer_id ) DESC, "
        End Select
        ls_sql = ls_sql & "Customer.Customer_id"

        Dim cn As OleDbConnection = New OleDbConnection
        Try

        ' If the connection cannot be prepared, the method returns and the Finally block still
        ' disposes cn. The list and the hidden count keep their previous contents.
        If MSSSqlConnect(cn, True) = False Then Exit Sub

        Using cmd As OleDbCommand = New OleDbCommand

            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = ls_sql
            Using dr As OleDbDataReader = cmd.ExecuteReader

                '最初の行を選択
                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0

                ' Clears the previous results, including the old count row.
                fps_list.RowCount = 0
                Me.Cursor = Cursors.WaitCursor
                Dim li_cnt As Integer = 0

                '-------------------------------------------------------------------------------------------------
                'データ設定
                '-------------------------------------------------------------------------------------------------
                If dr.HasRows Then

                    '----------------
                    'シートにデータを入れる

                    fp_list.SuspendLayout()


                    Dim dat As Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                    Dim sm As Model.DefaultSheetStyleModel = fp_list.ActiveSheet.Models.Style

                    Dim sInfo As StyleInfo = fp_list.NamedStyles.Find("buttonstyle")

                    While dr.Read()

                        ' One row is appended at li_cnt per record, so after the loop li_cnt
                        ' equals the number of data rows.
                        dat.AddRows(li_cnt, 1)

                        Dim ls_tel As String = ""
                        Dim ll_custid As Long

                        ' Each row gets its own button cell labelled with the customer name. A
                        ' click on it fires fp_list_ButtonClicked.
                        Dim Button1 As New ButtonCellType
                        Button1.ShadowSize = 3
                        Button1.Text() = BlankCheckValue(dr("Customer_name"))
                        fps_list.Cells(li_cnt, 0).CellType = Button1

                        dat.SetValue(li_cnt, 0, BlankCheckValue(dr("Customer_name")))
                        ' A postal code longer than three characters gets a hyphen after the third
                        ' character, so "1234567" becomes "123-4567". Shorter values are shown as
                        ' they are.
                        ls_tel = CType(BlankCheckValue(dr("Customer_zip")), String)
                        If ls_tel.Length > 3 Then
                            dat.SetValue(li_cnt, 1, ls_tel.Substring(0, 3) & "-" & ls_tel.Substring(3, ls_tel.Length - 3))
                        Else
                            dat.SetValue(li_cnt, 1, ls_tel)
                        End If

                        dat.SetValue(li_cnt, 2, BlankCheckValue(dr("Customer_add2")))
                        dat.SetValue(li_cnt, 3, BlankCheckValue(dr("Customer_tel")))
                        dat.SetValue(li_cnt, 4, BlankCheckValue(dr("Customer_name2")))
                        dat.SetValue(li_cnt, 5, BlankCheckValue(dr("Customer_kana")))
                        dat.SetValue(li_cnt, 6, BlankCheckValue(dr("Customer_add1")))
                        dat.SetValue(li_cnt, 7, BlankCheckValue(dr("Customer_add3")))
                        dat.SetValue(li_cnt, 8, BlankCheckValue(dr("Customer_fax")))
                        ll_custid = dr("Customer_id")
                        ' Column 9 shows the id padded to six digits, so 42 becomes "000042".
                        ' Column 13 keeps the raw number and column 14 keeps the name, and
                        ' ue_select reads those two.
                        dat.SetValue(li_cnt, 9, ll_custid.ToString("000000"))
                        ' Each flag becomes a checkbox value: "1" gives True and any other value
                        ' gives False.
                        If BlankCheckValue(dr("send_flg")).ToString() = "1" Then
                            dat.SetValue(li_cnt, 10, True)
                        Else
                            dat.SetValue(li_cnt, 10, False)
                        End If
                        If BlankCheckValue(dr("receive_flg")).ToString() = "1" Then
                            dat.SetValue(li_cnt, 11, True)
                        Else
                            dat.SetValue(li_cnt, 11, False)
                        End If
                        If BlankCheckValue(dr("seikyu_flg")).ToString() = "1" Then
                            dat.SetValue(li_cnt, 12, True)
                        Else
                            dat.SetValue(li_cnt, 12, False)
                        End If
                        dat.SetValue(li_cnt, 13, ll_custid)

                        dat.SetValue(li_cnt, 14, BlankCheckValue(dr("Customer_name")))
                        '優先色取得
                        If BlankCheckValue(dr("colorcd"), cmnModule.TypeS.Str) <> "" Then
                            Dim sColor As String = ""
                            sColor = dr("colorcd").ToString
                            Try
                                fps_list.Rows(li_cnt).BackColor = ColorTranslator.FromHtml(sColor)
                            Catch ex As Exception

                            End Try
                        End If

                        li_cnt += 1
                    End While

                    'シートにデータを入れる
                    '----------------
                    fp_list.ResumeLayout(True)

                    '件数の表示
                    fps_list.AddRows(li_cnt, 1)
                    ' The trailing summary row puts the label in column 0 and the count in column
                    ' 1, spanning 12 columns. Because this row is last, the Enter and sort
                    ' handlers leave it out.
                    fps_list.Cells(li_cnt, 0).HorizontalAlignment = CellHorizontalAlignment.Right
                    fps_list.Cells(li_cnt, 0).Value = "表示件数:"
                    fps_list.Cells(li_cnt, 0).Locked = True
                    fps_list.Cells(li_cnt, 1).ColumnSpan = 12
                    fps_list.Cells(li_cnt, 1).Value = li_cnt.ToString()
                    '件数の表示スクロールされても見える様に固定
                    fps_list.FrozenTrailingRowCount = 1

                    fp_list.Select()

                    'カーソルをデータの最初行にセットする
                    '-------------------------------------------------------------------------------------------------
                    fps_list.ActiveRowIndex = 0

                    ' Column 1 of the first row is activated, then column 0, so the active cell
                    ' ends on the first row's name button.
                    fps_list.SetActiveCell(0, 1)
                    fps_list.SetActiveCell(0, 0)

                End If

            End Using

        End Using

        If cn.State = ConnectionState.Open Then cn.Close()
        Finally
            cn.Dispose()
        End Try

        '依頼者の場合チェック無しの人数を表示
        ds = New DataSet
        ' The same SQL runs again with the flag test changed to '1', which counts matching
        ' customers hidden from search. The label shows a count such as "1,234 人", or is left
        ' blank if the query fails.
        If MySqlSelect(ls_sql.Replace("Customer.non_search_flg = '0'", "Customer.non_search_flg = '1'"), ds, True) = False Then
            ds.Dispose()
            lbl_taisyonin.Text = ""
        Else
            lbl_taisyonin.Text = ds.Tables(0).Rows.Count.ToString("#,##0") & " 人"
        End If

        ds.Dispose()

        ' Only reached when the first connection succeeded. An early Exit Sub returns before
        ' WaitCursor is ever set.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Called with a data-row index from the Enter key or the name button.
    ''' </summary>
    Private Sub ue_select(ByVal row As Integer)
        '顧客テーブルのid、お客様名を呼び出し元に戻す
        il_id = fps_list.Cells(row, 13).Value
        is_name = fps_list.Cells(row, 14).Text
        is_add1 = fps_list.Cells(row, 6).Text
        RaiseEvent Select_Customer(il_id, is_name, is_add1)
        ' ib_rtc set to True tells the caller that a customer was picked.
        ib_rtc = True
        If ib_close = True Then
            Me.Close()
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click
        ue_query()
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        Me.txb_data.Text = ""
        lbl_taisyonin.Text = ""

        Me.txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana

        fps_list.Rows.Count = 0
        Me.txb_data.Focus()
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        Me.txb_data.Text = ""
        lbl_taisyonin.Text = ""
        Me.txb_data.ImeMode = Windows.Forms.ImeMode.KatakanaHalf

        fps_list.Rows.Count = 0
        Me.txb_data.Focus()
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        Me.txb_data.Text = ""
        lbl_taisyonin.Text = ""
        Me.txb_data.ImeMode = Windows.Forms.ImeMode.Disable

        fps_list.Rows.Count = 0
        Me.txb_data.Focus()
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        Me.txb_data.Text = ""
        lbl_taisyonin.Text = ""
        Me.txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana

        fps_list.Rows.Count = 0
        Me.txb_data.Focus()

    End Sub

    ''' <summary>
    ''' Unlike the other mode handlers, this one does not move focus back to the text box.
    ''' </summary>
    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        Me.txb_data.Text = ""
        lbl_taisyonin.Text = ""
        Me.txb_data.ImeMode = Windows.Forms.ImeMode.Disable
        fps_list.Rows.Count = 0
    End Sub
    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        Me.txb_data.Text = ""
        lbl_taisyonin.Text = ""
        Me.txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana

        fps_list.Rows.Count = 0
        Me.txb_data.Focus()
    End Sub
    ''' <summary>
    ''' In the list's ancestor-focused input map, Enter is mapped to no action so the spread does
    ''' not advance the active cell.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim im As New InputMap

        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)

        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)

    End Sub

    ''' <summary>
    ''' The built-in sort is cancelled and replaced with a toggle. A column that is unsorted or
    ''' descending becomes ascending, and an ascending column becomes descending. Indicators on all
    ''' other columns are cleared.
    ''' </summary>
    Private Sub fp_list_AutoSortingColumn(sender As Object, e As AutoSortingColumnEventArgs) Handles fp_list.AutoSortingColumn

        Dim ret As Model.SortIndicator
        Dim ssi() As SortInfo

        e.Cancel = True

        'ソートマークの取得
        ret = fps_list.Columns(e.Column).SortIndicator
        For i As Integer = 0 To (fps_list.ColumnCount - 1)
            '全てのカラムのソートを初期化（昇順、降順外し）
            fps_list.Columns(i).SortIndicator = Model.SortIndicator.None
        Next

        ReDim ssi(0)

        '昇順、降順外しの場合、昇順、その他は降順
        If (ret = Model.SortIndicator.None) Or (ret = Model.SortIndicator.Descending) Then
            fps_list.Columns(e.Column).SortIndicator = Model.SortIndicator.Ascending
            ssi(0) = New SortInfo(e.Column, True)
        Else
            fps_list.Columns(e.Column).SortIndicator = Model.SortIndicator.Descending
            ssi(0) = New SortInfo(e.Column, False)
        End If

        ' The row count passed is RowCount - 1, so the sort covers rows 0 up to the one before
        ' last. The trailing count row stays at the bottom.
        fps_list.SortRange(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount, True, ssi)

        '行番号、列番号のチェック
        Call fps_list.Models.ResetViewRowIndexes()
        Call fps_list.Models.ResetViewColumnIndexes()

    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case (e.KeyData)
            Case Keys.Enter
                ' The upper bound excludes the trailing count row. On an empty sheet RowCount is
                ' 0, so nothing is selected.
                If fps_list.ActiveRowIndex >= 0 AndAlso fps_list.ActiveRowIndex < fps_list.RowCount - 1 Then
                    Call ue_select(fps_list.ActiveRowIndex)
                End If
        End Select
    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                Call ue_select(e.Row)
        End Select
    End Sub

    ''' <summary>
    ''' Header clicks are ignored. A click on a data cell moves the active row so that a following
    ''' Enter selects that row.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        Dim li_rowidx As Integer
        Dim li_colidx As Integer
        li_rowidx = fp_list.ActiveSheet.ActiveRowIndex
        li_colidx = fp_list.ActiveSheet.ActiveColumnIndex

        ' On the first entry into edit mode, if the active cell is a button, its editing control
        ' receives focus so that keys act on it straight away.
        If isFirstTime = True Then

            '最初の開始時に選択
            Dim sType As CellType.ICellType = fp_list.ActiveSheet.GetCellType(li_rowidx, li_colidx)
            If TypeOf sType Is ButtonCellType Then
                Dim fbt As FarPoint.Win.FpButton = CType(fp_list.EditingControl, FarPoint.Win.FpButton)
                fbt.Select()
            End If

        End If

        isFirstTime = False

    End Sub

    Private Sub txb_data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txb_data.KeyPress
        ' Enter in the search box runs the query with the current mode and text.
        If e.KeyChar = Chr(13) Then
            ue_query()
        End If
    End Sub

#Region "メニュー、ツールバーイベント"
    ''' <summary>
    ''' Raised by ue_select with the id, the name and Customer_add1 of the chosen row.
    ''' </summary>
    Public Event Select_Customer(id As String, name As String, add1 As String)

#End Region


    ''' <summary>
    ''' The host exchanges the shared settings object through this interface. Load and ue_query read
    ''' gs_zoom and gs_company from it.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property


    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Replaces the shared settings object, so later queries use this value's company code.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    ''' <summary>
    ''' Saves the current size, which Load restores the next time the form opens.
    ''' </summary>
    Private Sub FrmLookupCust_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.lookupsize = Me.Size
        My.Settings.Save()
    End Sub
End Class
