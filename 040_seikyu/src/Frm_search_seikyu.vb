' Lists, per billing code, the customers whose purchase records are still unprinted and marked for
' billing within a chosen date range, and turns the ticked rows into invoice records. Load runs
' InitialSetup, which wires Enter-key navigation and sets default dates, the category lists and
' the default search mode, and then runs ue_query, which fills the grid fps_list. GetHiduke must
' succeed before ue_query or CreateSeikyu, because both read the range it stores in idt_s and
' idt_e. The grid is the shared state: column 0 holds the tick, a button click in column 1 starts
' a single-row print, and columns 6 and 11 carry the total and the raw billing code that
' CreateSeikyu and ue_print read back. Each print path calls CreateSeikyu, opens the invoice form
' and then searches again.
Option Explicit On

Imports cmn.cmnModule
Imports cmn.calcCommon
Imports cmn.modMSSSql
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Text.RegularExpressions
Imports System.Data.OleDb

''' <summary>
''' Exchanges the shared settings object ClsGloval with its host through If_plugin, so the host must
''' call SetValue before the form loads, since Load and every query read company code, tax settings
''' and unit flags from it.
''' </summary>
Public Class Frm_search_seikyu
    Implements cls.If_plugin

    ''' <summary>
    ''' Column index at which Enter wraps to column 0 of the next row. With its initial value 0,
    ''' Enter on column 0 moves straight down one row, while in any other column it moves right.
    ''' </summary>
    Private column_maxNo As Integer = 0

    ''' <summary>
    ''' Filled by GetSelectionColor during InitialSetup and applied as the grid's selection colours.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing
    '検索条件
    Private ListBunCd As New List(Of String) '分類cd
    ''' <summary>
    ''' Chooses which customer filter ue_query adds and which input RbCheckedChanged shows. The
    ''' radio-button CheckedChanged handlers and InitialSetup set it.
    ''' </summary>
    Private SearchKbn As EnumCustSearch = EnumCustSearch.Kana
    ''' <summary>
    ''' Written only by GetHiduke; ue_query and CreateSeikyu use it for the date filter, and the
    ''' print paths pass it on to the invoice form.
    ''' </summary>
    Private idt_s As Date
    Private idt_e As Date
    ''' <summary>
    ''' Anchor row for Shift-click range ticking in column 0. It is reset to 0 whenever ue_query
    ''' reloads the grid, so the first Shift-click after a search ranges from row 0.
    ''' </summary>
    Private il_lastclickedrow As Long = 0
    ''' <summary>
    ''' Kept index-aligned with cbo_con2 items: entry 0 is the empty string added first, so
    ''' selecting the blank item means no category filter.
    ''' </summary>
    Private ListBunCd2 As New List(Of String) '分類cd

    ''' <summary>
    ''' Requires Modifiers to equal exactly Control, so Ctrl+Shift+E or Ctrl+Alt+E does not export.
    ''' </summary>
    Private Sub Frm_search_seikyu_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.E
                If e.Modifiers = Keys.Control Then
                    '出力
                    ue_export()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' InitialSetup must run before ue_query, because the query reads the default dates and search
    ''' mode it fills in.
    ''' </summary>
    Private Sub Frm_search_cust_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'ウィンドウサイズ
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        ' A hidden date radio cannot be chosen. ue_query and CreateSeikyu test rb_ukedt, then
        ' rb_hassoudt, and otherwise fall back to the scheduled date.
        rb_hassoudt.Visible = ClsGloval.ClsUnit.Hassou
        rb_yoteidt.Visible = ClsGloval.ClsUnit.Keikaku

        InitialSetup()

        'データ取得
        ue_query()

    End Sub

    ''' <summary>
    ''' Hands the same ClsGloval instance back to the host, so changes made here are visible there.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' The cast throws if the host passes anything other than a Cls_GlovalValiable.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' Builds one SELECT from a fixed body plus a date predicate and an optional customer
    ''' predicate, then streams the rows into the grid's data model. Only the customer predicate
    ''' uses ? placeholders; its values go into kensaPrm in the same order, because OleDb binds
    ''' parameters by position and not by name.
    ''' </summary>
    Private Sub ue_query()
        Dim sqlstr As String
        Dim RS As New DataSet
        Dim searchdt As String = ""
        Dim kensakey As String = ""
        Dim searchmoji As String = ""
        Dim kensaPrm As New List(Of String)

        '日付の入力アリ
        If GetHiduke() = False Then
            ' An invalid date leaves the grid exactly as it was, since clearing happens only
            ' later.
            Exit Sub
        End If

        ' The date column follows the radio button: registration date, shipping date or scheduled
        ' date, all taken from v_syohin_detail. BETWEEN includes both end dates.
        If rb_ukedt.Checked = True Then
            searchdt = "and v_syohin_detail.den_toroku_dt between '" & idt_s.ToString("yyyy/MM/dd") & "' " _
                        & "and '" & idt_e.ToString("yyyy/MM/dd") & "' "
        ElseIf rb_hassoudt.Checked = True Then
            searchdt = "and v_syohin_detail.hasou_dt between '" & idt_s.ToString("yyyy/MM/dd") & "' " _
                        & "and '" & idt_e.ToString("yyyy/MM/dd") & "' "
        Else
            searchdt = "and v_syohin_detail.yotei_dt between '" & idt_s.ToString("yyyy/MM/dd") & "' " _
                        & "and '" & idt_e.ToString("yyyy/MM/dd") & "' "
        End If

        ' For the four text modes an empty box adds no filter. For the category modes the blank
        ' first combo item maps to "" and likewise adds none.
        Select Case SearchKbn
            Case EnumCustSearch.Kana '顧客検索
                searchmoji = txt_con.Text
                If searchmoji <> "" Then
                    ' The text is wrapped in % for a contains match, so typing abc searches for
                    ' %abc%.
                    kensakey = "AND ( Customer.Customer_kana like ?) "
                    kensaPrm.Add("%" & searchmoji & "%")
                End If
            Case EnumCustSearch.Name
                searchmoji = txt_con.Text
                If searchmoji <> "" Then
                    ' Two placeholders, one per name column, so the same value is added twice, in
                    ' that order.
                    kensakey = "AND ( ( Customer.Customer_name like ?) " _
                            & "OR ( Customer.Customer_name2 like ?) ) "
                    kensaPrm.Add("%" & searchmoji & "%")
                    kensaPrm.Add("%" & searchmoji & "%")
                End If
            Case EnumCustSearch.Tel
                searchmoji = txt_con.Text
                If searchmoji <> "" Then
                    ' Hyphens are stripped from both the stored numbers and the parameter. For
                    ' example, input 03-1234 becomes %03-1234% and then %031234%, which matches a
                    ' stored 03-1234-5678 once it is reduced to 0312345678. Three placeholders
                    ' mean three identical parameters.
                    kensakey = "AND ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    kensakey += "( REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( ?, '-', '' ) ) OR "
                    kensakey += "( REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( ?, '-', '' ) ) ) "
                    kensaPrm.Add("%" & searchmoji & "%")
                    kensaPrm.Add("%" & searchmoji & "%")
                    kensaPrm.Add("%" & searchmoji & "%")
                End If
            Case EnumCustSearch.Add
                searchmoji = txt_con.Text
                If searchmoji <> "" Then
                    ' ISNULL keeps one NULL part from making the whole concatenation NULL, and
                    ' matching the joined string lets a search term span two address parts.
                    kensakey = "AND ( ISNULL( Customer.Customer_add1, '' ) + ISNULL( Customer.Customer_add2, '' ) + ISNULL( Customer.Customer_add3, '' ) like ? ) "
                    kensaPrm.Add("%" & searchmoji & "%")
                End If
            Case EnumCustSearch.Bunrui 'お客様分類
                ' ListBunCd is index-aligned with cbo_con, so the selected index picks the
                ' category code directly; the match is exact rather than LIKE.
                searchmoji = ListBunCd(cbo_con.SelectedIndex)
                If searchmoji <> "" Then
                    kensakey = "AND ( Customer.cust_bunrui = ?) "
                    kensaPrm.Add(searchmoji)
                End If
            Case EnumCustSearch.Bunrui2 'お客様分類2
                searchmoji = ListBunCd2(cbo_con2.SelectedIndex)
                If searchmoji <> "" Then
                    kensakey = "AND ( Customer.cust_bunrui2 = ?) "
                    kensaPrm.Add(searchmoji)
                End If
        End Select


        ' Produces one row per billing code and customer. amount is the sum of Syohin_amount1 plus
        ' shipping, with NULL shipping counted as 0. tax is computed only when the company's
        ' tax_kbn is '0', by passing amount times tax_rates through dbo.hasusyori with the
        ' company's rounding kind; otherwise it is 0. Only purchases of the logged-in company with
        ' seikyu_print_flg '0' and seikyu_taisyo_flg '1' are included.
        sqlstr = "SELECT Buy.seikyu_cd, Customer.Customer_name, Customer.Customer_zip, Customer.Customer_add1, " & vbCrLf
        sqlstr += "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, m_company.company_name, " & vbCrLf
        sqlstr += "sum(v_syohin_detail.Soryo) as soryo, sum(v_syohin_detail.Syohin_amount1 + isnull(v_syohin_detail.Soryo,0)) as amount, " & vbCrLf
        ' The CAST to numeric(15,3) happens before multiplying by the rate, so the rounding
        ' function receives a decimal value.
        sqlstr += "CASE m_company.tax_kbn WHEN '0' THEN dbo.hasusyori(m_company.hasusyori_kbn, " & vbCrLf
        sqlstr += "CAST(sum(v_syohin_detail.Syohin_amount1 + isnull(v_syohin_detail.Soryo,0)) AS numeric(15, 3)) * m_company.tax_rates) " & vbCrLf
        sqlstr += "ELSE 0 END as tax " & vbCrLf
        sqlstr += "FROM Buy, Customer, v_syohin_detail, m_company " & vbCrLf
        ' Joins are written as WHERE conditions; Buy links to v_syohin_detail on slip number,
        ' registration date and company, and Customer is matched by the billing code.
        sqlstr += "WHERE ( Buy.company_cd = Customer.company_cd ) and ( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sqlstr += "( Buy.Denno = v_syohin_detail.Denno ) and ( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and " & vbCrLf
        sqlstr += "( Buy.company_cd = v_syohin_detail.company_cd ) and " & vbCrLf
        sqlstr += "( Buy.company_cd = m_company.company_cd ) and " & vbCrLf
        ' The company code is inserted into the SQL text, while the customer search values go in
        ' as parameters.
        sqlstr += "( ( Buy.company_cd = '" & ClsGloval.gs_company & "' ) AND " & vbCrLf
        sqlstr += "( Buy.seikyu_print_flg = '0' ) AND ( Buy.seikyu_taisyo_flg = '1' ) ) " & vbCrLf
        sqlstr += searchdt & vbCrLf
        sqlstr += kensakey & vbCrLf
        sqlstr += "GROUP BY Buy.seikyu_cd, Customer.Customer_name, Customer.Customer_kana, Customer.Customer_zip, " & vbCrLf
        sqlstr += "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, m_company.company_name, " & vbCrLf
        sqlstr += "m_company.tax_kbn, m_company.hasusyori_kbn, m_company.tax_rates " & vbCrLf
        sqlstr += "ORDER BY Customer.Customer_kana, Customer.Customer_name, Buy.seikyu_cd"

        ' If MSSSqlConnect returns False the search stops before the grid is cleared.
        Dim cn As New OleDbConnection
        If Not MSSSqlConnect(cn, True) Then
            Exit Sub
        End If


        Try
        Using ocm As New OleDbCommand
            ocm.Connection = cn
            cn.Open()
            ocm.CommandText = sqlstr
            ' Adds one positional parameter per kensaPrm entry; the "?" name is only a label.
            For Each prm As String In kensaPrm
                ocm.Parameters.AddWithValue("?", prm)
            Next

            '行削除
            fps_list.ActiveRowIndex = 0
            ' Clearing the grid happens before ExecuteReader, so a query that then fails leaves an
            ' empty list and a reset anchor row.
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            il_lastclickedrow = 0
            Me.Cursor = Cursors.WaitCursor

            Using reader As OleDbDataReader = ocm.ExecuteReader
                Dim i As Integer = 0
                If reader.HasRows = True Then

                    ' Sort indicators are cleared because the new rows arrive in the SQL ORDER BY
                    ' order, not in any column sort the user set earlier.
                    fp_list.SuspendLayout()
                    For j = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(j).SortIndicator = SortIndicator.None
                    Next

                    'データを取得
                    Dim rtn As DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, DefaultSheetDataModel)
                    ' Rows are added to the data model directly; i always equals the current row
                    ' count, so AddRows(i, 1) appends one row at the end.
                    While reader.Read
                        rtn.AddRows(i, 1)

                        ' Text cells are set only when the value is non-blank, so blank customer
                        ' fields stay as empty cells rather than holding an empty string.
                        If BlankCheckValue(reader("Customer_name")) <> "" Then rtn.SetValue(i, 2, BlankCheckValue(reader("Customer_name")))
                        If BlankCheckValue(reader("Customer_tel")) <> "" Then rtn.SetValue(i, 3, BlankCheckValue(reader("Customer_tel")))
                        If BlankCheckValue(reader("Customer_add1")) <> "" Then rtn.SetValue(i, 4, BlankCheckValue(reader("Customer_add1")))
                        If BlankCheckValue(reader("Customer_add2")) <> "" Then rtn.SetValue(i, 5, BlankCheckValue(reader("Customer_add2")))
                        ' Column 6 is the billed total, amount plus tax, and already includes
                        ' shipping. For example, goods 900 with shipping 100 give amount 1000, and
                        ' if tax comes back as 100 the cell shows 1100; column 7 repeats the
                        ' shipping alone.
                        rtn.SetValue(i, 6, CDec(BlankCheckValue(reader("amount"), TypeS.Num)) + CDec(BlankCheckValue(reader("tax"), TypeS.Num)))
                        rtn.SetValue(i, 7, BlankCheckValue(reader("soryo"), TypeS.Num))
                        If BlankCheckValue(reader("Customer_zip")) <> "" Then rtn.SetValue(i, 8, BlankCheckValue(reader("Customer_zip")))
                        If BlankCheckValue(reader("Customer_add3")) <> "" Then rtn.SetValue(i, 9, BlankCheckValue(reader("Customer_add3")))
                        ' Column 10 is the display code, zero-padded to six digits, so 123 shows
                        ' as 000123. Column 11 keeps the raw value that CreateSeikyu and ue_print
                        ' read back, and InitialSetup hides it.
                        rtn.SetValue(i, 10, CLng(reader("seikyu_cd")).ToString("000000"))
                        rtn.SetValue(i, 11, reader("seikyu_cd"))
                        rtn.SetValue(i, 12, reader("company_name"))
                        i += 1
                    End While

                    ' Refreshes the ticked/total label; new rows start unticked, so it reads 0
                    ' over the row count.
                    Call SetSelectKensu()

                    ' Moves the active cell to the first row and focuses the grid so keyboard
                    ' navigation starts at the top.
                    fps_list.ActiveRowIndex = 0

                    fps_list.SetActiveCell(0, 0)

                    fp_list.Select()
                    fp_list.ResumeLayout(True)
                Else
                    '0件
                    Call SetSelectKensu()
                End If
            End Using
        End Using
        Catch ex As Exception
            ' ResumeLayout is repeated here because an exception inside the fill loop skips the
            ' call at the end of the normal path.
            fp_list.ResumeLayout(True)
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        Finally

        ' Runs on success and on error, so the connection is closed and the wait cursor is cleared
        ' in both cases.
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid to a CSV file chosen by the user. An empty grid shows a message instead of
    ''' opening the dialog.
    ''' </summary>
    Private Sub ue_export()
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Exit Sub
        End If

        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
        saveFileDialog1.AddExtension = True
        saveFileDialog1.Filter = "CSVファイル|*.csv"
        saveFileDialog1.DefaultExt = "csv"
        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Dim ppath As String = ""
            ppath = saveFileDialog1.FileName
            Try
                ' Exports from row 0 for RowCount rows and from column 0 across 11 columns, i.e.
                ' columns 0 to 10. The hidden raw code in column 11 and the company name in column
                ' 12 are not written, and cells are separated by commas with CRLF between rows.
                fps_list.SaveTextFileRange(0, 0, fps_list.RowCount, 11, ppath, FarPoint.Win.Spread.TextFileFlags.ForceCellDelimiter, 1, vbCrLf, ",", "")

            Catch ex As Exception
                MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
                Exit Sub
            End Try
            Call sWaitTime(1000, "完了しました")
        End If
    End Sub

    ''' <summary>
    ''' Batch print: returns silently when the grid is empty or nothing is ticked. Otherwise
    ''' CreateSeikyu numbers every ticked row before the invoice form opens.
    ''' </summary>
    Private Sub ue_ikkatu_print()
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        ' CBool of an empty cell value is False, so rows whose tick was never set count as
        ' unticked.
        Dim cnt As Integer = 0
        For i As Integer = 0 To fps_list.RowCount - 1
            If CBool((fps_list.Cells(i, 0).Value)) = True Then
                cnt += 1
            End If
        Next

        If cnt = 0 Then
            Exit Sub
        End If

        '請求書作成
        If CreateSeikyu() = False Then
            Exit Sub
        End If

        ' The invoice form receives which date column and range were used, matching the filter
        ' that CreateSeikyu applied when it stamped Buy.
        Dim fob As New Frm_seikyu_meisai
        fob.w_title = "請求書印刷"
        fob.ParentFrm = EnumParentFrm.SeikyuIkkatu
        If rb_ukedt.Checked = True Then
            fob.DtKbn = EnumDtKbn.Uketuke
        ElseIf rb_hassoudt.Checked = True Then
            fob.DtKbn = EnumDtKbn.Hassou
        Else
            fob.DtKbn = EnumDtKbn.yotei
        End If
        fob.idt_s = idt_s
        fob.idt_e = idt_e

        ' The form is modal. The search that follows rebuilds the list from the current Buy flags
        ' once it closes.
        fob.ShowDialog()
        fob.Dispose()

        '再検索
        ue_query()

    End Sub

    ''' <summary>
    ''' Single-row print, reached from the column-1 button after that row alone has been ticked. It
    ''' skips the ticked-count check and marks the form as called for one customer.
    ''' </summary>
    Private Sub ue_kobetu_print()

        '請求書作成
        If CreateSeikyu() = False Then
            Exit Sub
        End If

        Dim fob As New Frm_seikyu_meisai
        fob.w_title = "請求書印刷"
        fob.ParentFrm = EnumParentFrm.SeikyuKobetu
        If rb_ukedt.Checked = True Then
            fob.DtKbn = EnumDtKbn.Uketuke
        ElseIf rb_hassoudt.Checked = True Then
            fob.DtKbn = EnumDtKbn.Hassou
        Else
            fob.DtKbn = EnumDtKbn.yotei
        End If
        fob.idt_s = idt_s
        fob.idt_e = idt_e

        fob.ShowDialog()
        fob.Dispose()

        '再検索
        ue_query()

    End Sub

    ''' <summary>
    ''' Copies every grid row, ticked or not, into a DataTable shaped like SeikyuListDataTable and
    ''' shows it in the preview form under the report name SeikyuSelectList. No database access
    ''' takes place.
    ''' </summary>
    Private Sub ue_print()
        Dim ds As New DataSet
        Dim DT As New DataTable
        ' Used only as a column template: each of its column names and types is copied into DT, so
        ' every name written below must exist in that typed table.
        Dim rds As New DsSeikyu.SeikyuListDataTable

        '取得したカラムを定義
        For Each col As DataColumn In rds.Columns
            DT.Columns.Add(col.ColumnName, col.DataType)
        Next
        ds.Tables.Add(DT)
        '取得したデータをDataSetに追加していく
        For ba As Long = 0 To fps_list.RowCount - 1

            '行の追加
            Dim r As DataRow = DT.NewRow()
            ' Values come from the grid cells rather than the database, so the preview shows
            ' exactly what was loaded. seikyu_cd is taken from hidden column 11, not the padded
            ' column 10.
            r("Customer_name") = fps_list.Cells(CInt(ba), 2).Value
            r("seikyu_cd") = fps_list.Cells(CInt(ba), 11).Value
            r("Customer_zip") = fps_list.Cells(CInt(ba), 8).Value
            r("Customer_add1") = fps_list.Cells(CInt(ba), 4).Value
            r("Customer_add2") = fps_list.Cells(CInt(ba), 5).Value
            r("Customer_add3") = fps_list.Cells(CInt(ba), 9).Value
            r("Customer_tel") = fps_list.Cells(CInt(ba), 3).Value
            r("amount") = fps_list.Cells(CInt(ba), 6).Value
            r("soryo") = fps_list.Cells(CInt(ba), 7).Value
            ' An empty tick cell compares equal to False here, so rows never ticked get print_flg
            ' "0" and ticked rows get "1".
            If (fps_list.Cells(CInt(ba), 0).Value) = False Then
                r("print_flg") = "0"
            Else
                r("print_flg") = "1"
            End If
            r("company_name") = fps_list.Cells(CInt(ba), 12).Value
            DT.Rows.Add(r)
        Next

        ' The DataSet is disposed only after the modal preview closes.
        Dim fob As New Frm_Preview
        fob.w_title = "請求一覧抽出者リスト"
        fob.list_name = "SeikyuSelectList"
        fob.ds = ds
        fob.ShowDialog()
        fob.Dispose()
        ds.Dispose()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    Private Sub cb_ikkatu_print_Click(sender As Object, e As EventArgs) Handles cb_ikkatu_print.Click
        ue_ikkatu_print()
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    ''' <summary>
    ''' Removes Spread's own Enter action for the focused grid so fp_list_KeyDown alone decides
    ''' where Enter moves.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim im As New InputMap
        'Enter
        im = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Column 0 handles ticking. Column 1 clears every tick, ticks the clicked row and starts the
    ''' single-row print.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                ' Shift-click ticks every row from the anchor to the clicked row, inclusive, in
                ' either direction. With anchor 2 and a Shift-click on row 5, rows 2 through 5 are
                ' set; rows are only ever set to True, never cleared.
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    '前のイベントが下からだった
                    If il_lastclickedrow > e.Row Then
                        For i As Long = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(CInt(i), 0).Value = True
                        Next
                    Else
                        '上から下
                        For i As Long = il_lastclickedrow To e.Row
                            fps_list.Cells(CInt(i), 0).Value = True
                        Next
                    End If
                End If
                'クリックしたところが真ならば最新という事
                If CBool(fps_list.Cells(e.Row, 0).Value) = True Then
                    ' The anchor moves only when the clicked row ends up ticked, so unticking a
                    ' row keeps the previous anchor for the next Shift-click.
                    il_lastclickedrow = e.Row
                End If
                Call SetSelectKensu()
            Case 1
                For i As Integer = 0 To fps_list.RowCount - 1
                    fps_list.Cells(i, 0).Value = False
                Next
                ' Only the clicked row stays ticked, so CreateSeikyu, which works through all
                ' ticked rows, numbers this customer alone.
                fps_list.Cells(e.Row, 0).Value = True

                Call SetSelectKensu()

                Call ue_kobetu_print()

        End Select
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; a cell click makes its row the active row.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Turns Enter into a move to the right: in column_maxNo it wraps to column 0 of the next row,
    ''' and on the last row in that column it stays put.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                '編集モードを終了
                fp_list.EditMode = False
                'Enterキーを右キーにしてみる
                Dim r As Integer = fps_list.ActiveRowIndex
                Dim c As Integer = fps_list.ActiveColumnIndex

                If r = fps_list.RowCount - 1 And c = column_maxNo Then
                Else
                    If c = column_maxNo Then
                        r += 1
                        c = 0
                    Else
                        c += 1
                    End If
                End If
                ' When the destination is locked, the handler calls itself to step again, so Enter
                ' passes over the locked data columns.
                fps_list.SetActiveCell(r, c)

                If fps_list.Cells(r, c).Locked Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' A new delegate to the same method on the same instance compares equal to the one added in
    ''' EditModeOn, so RemoveHandler detaches it from the editor.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        Dim EventHandler = New System.Windows.Forms.KeyEventHandler(AddressOf fp_list_KeyDown)
        RemoveHandler fp_list.EditingControl.KeyDown, EventHandler
    End Sub

    ''' <summary>
    ''' While a cell is in edit the editing control receives the keys, so the grid handler is
    ''' attached to it as well, letting Enter leave edit mode and move on.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        Dim EventHandler = New System.Windows.Forms.KeyEventHandler(AddressOf fp_list_KeyDown)
        AddHandler fp_list.EditingControl.KeyDown, EventHandler
    End Sub

    ''' <summary>
    ''' Enter on a search-mode radio button moves focus to the text box that mode uses.
    ''' </summary>
    Private Sub rb_kana_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_kana.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_name_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_tel_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_tel.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_add_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_add.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_con.Select()
        End If
    End Sub

    Private Sub rb_bunrui_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_bunrui.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbo_con.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter only focuses the search button; the search runs when the button is pressed.
    ''' </summary>
    Private Sub txt_con_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub cbo_con_KeyDown(sender As Object, e As KeyEventArgs) Handles cbo_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button losing its check and the one gaining it; reacting
    ''' only when Checked runs RbDtChanged once per switch.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            RbDtChanged()
        End If
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            RbDtChanged()
        End If
    End Sub

    ''' <summary>
    ''' Month mode enables the year and month boxes, and period mode enables the two date text
    ''' boxes, mirroring the branch GetHiduke takes.
    ''' </summary>
    Private Sub RbDtChanged()
        If rb_dt1.Checked = True Then
            mtb_y.Enabled = True
            mtb_ms.Enabled = True
            mtb_me.Enabled = True
            txt_dts.Enabled = False
            txt_dte.Enabled = False
        Else
            mtb_y.Enabled = False
            mtb_ms.Enabled = False
            mtb_me.Enabled = False
            txt_dts.Enabled = True
            txt_dte.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each mode radio sets SearchKbn before RbCheckedChanged runs, because that method switches on
    ''' the new value.
    ''' </summary>
    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Tel
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Add
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Bunrui
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui2.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Bunrui2
            RbCheckedChanged()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text first keeps a value typed for one mode from being used by another. Each
    ''' text mode also sets the IME mode suited to its input.
    ''' </summary>
    Private Sub RbCheckedChanged()
        txt_con.Text = ""
        Select Case SearchKbn
            Case EnumCustSearch.Kana '顧客検索
                txt_con.Visible = True
                ' Kana search takes half-width katakana, matching the Customer_kana column it
                ' searches.
                txt_con.ImeMode = ImeMode.KatakanaHalf
                cbo_con.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                cbo_con.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                ' The IME is disabled for phone numbers so digits and hyphens are typed directly.
                txt_con.ImeMode = ImeMode.Disable
                cbo_con.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Add
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                cbo_con.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Bunrui
                txt_con.Visible = False
                cbo_con.Visible = True
                cbo_con2.Visible = False
                cbo_con.Select()
            Case EnumCustSearch.Bunrui2
                txt_con.Visible = False
                cbo_con.Visible = False
                cbo_con2.Visible = True
                cbo_con2.Select()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop inside nested containers, wrapping after the last
    ''' one, then selects all text in the newly focused box so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        'Enterキーが押されたか調べる
        If e.KeyChar = Chr(13) Then
            '次のコントロールにフォーカスを移す
            'Shift+Enterキーが押されたときは、前のコントロールに移す
            Dim c As Boolean = Me.SelectNextControl(ActiveControl, True, True, True, True)
            ' The match is on the runtime type name, so ExTextBox is identified by name and cast
            ' to TextBox.
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Hooks conKeyPress onto the direct children of Panel5 and gb_hiduke only; controls nested
    ''' deeper inside them are not visited.
    ''' </summary>
    Private Sub InitialSetup()
        Dim myControl As Object
        Dim strControlName As String

        '月or期間ラジオボタン      
        For Each myControl In Panel5.Controls
            ' Only radio buttons in Panel5 get the Enter handler.
            strControlName = myControl.[GetType]().Name
            Select Case strControlName
                Case "RadioButton"
                    AddHandler CType(myControl, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
            End Select
        Next

        ' The date group also wires its text boxes and masked boxes, identified by type name.
        For Each myControl In gb_hiduke.Controls
            strControlName = myControl.[GetType]().Name
            Select Case strControlName
                Case "RadioButton"
                    AddHandler CType(myControl, RadioButton).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler CType(myControl, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(myControl, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case Else
            End Select
        Next

        ' CDate("0:00:00") equals the default Date value, so an unset season start falls back to
        ' the fixed literals. Otherwise the season's year, month and day fill the boxes, and the
        ' end month is always the current month.
        If ClsGloval.gdt_season = CDate("0:00:00") Then
            mtb_y.Text = "2005"
            mtb_ms.Text = "04"
            mtb_me.Text = Date.Today.Month.ToString("00")
            txt_dts.Text = "2005/04/01"
        Else
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = Date.Today.Month.ToString("00")
            txt_dts.Text = ClsGloval.gdt_season.ToString("yyyy/MM/dd")
        End If

        ' The period end defaults to today in both cases.
        txt_dte.Text = Date.Today.ToString("yyyy/MM/dd")


        ' Both category combos are filled before the search mode is chosen, so they already hold
        ' their items when one of them is shown.
        Call GetBunrui()
        Call GetBunrui2()

        '顧客検索デフォルト
        Dim searchflg As String = ""
        ' A missing or empty setting becomes "0". Values "1", "2" and "3" choose kana, name and
        ' phone; anything else, including "0", chooses kana.
        Call GetIniFile("TYUMONSYO", "searchflg", searchflg)
        If searchflg = "" Or searchflg Is Nothing Then
            searchflg = "0"
        End If

        ' Setting Checked raises CheckedChanged when the value changes, which runs
        ' RbCheckedChanged to show the matching input.
        Select Case searchflg
            Case "1"
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True
            Case "2"
                SearchKbn = EnumCustSearch.Name
                rb_name.Checked = True
            Case "3"
                SearchKbn = EnumCustSearch.Tel
                rb_tel.Checked = True
            Case Else
                SearchKbn = EnumCustSearch.Kana
                rb_kana.Checked = True
        End Select

        '選択行の色を変える
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        ' With SelectionColors style the selected cells use the colours loaded above.
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()

        ' Columns 2 to 10 are locked, so only the tick in column 0 and the button in column 1 can
        ' be edited; Enter navigation skips locked cells.
        For i As Integer = 2 To 10
            fps_list.Columns(i).Locked = True
        Next
        ' Column 11 holds the raw billing code and stays hidden but readable.
        fps_list.Columns(11).Visible = False

    End Sub

    ''' <summary>
    ''' Fills cbo_con and ListBunCd in step: a blank first entry for no filter, then each category
    ''' code in searchcd order. If the query fails, both stay empty and the selection is not set.
    ''' </summary>
    Private Sub GetBunrui()
        Dim sqlstr As String
        Dim RS As New DataSet

        sqlstr = "Select cust_bunrui From m_cust_bunrui " + vbCrLf
        sqlstr &= "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui"

        If MySqlSelect(sqlstr, RS, True) = False Then
            Exit Sub
        End If

        ' The blank entry at index 0 is what makes SelectedIndex 0 mean no category filter in
        ' ue_query.
        ListBunCd.Add("")
        cbo_con.Items.Add("")
        Dim index As Integer = 0
        'データがあればデータを取得
        If RS.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In RS.Tables(0).Rows
                ListBunCd.Add(CStr(BlankCheckValue(dr("cust_bunrui"))))
                cbo_con.Items.Add(BlankCheckValue(dr("cust_bunrui")))
            Next
        End If
        ' Starts on the blank entry so a fresh form does not filter by category.
        cbo_con.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows ticked over total, e.g. 3 ticked rows out of 10 display as 3/10; it is called after
    ''' every change to the ticks and after each reload.
    ''' </summary>
    Private Sub SetSelectKensu()
        Dim kensu As Integer = 0
        For i As Integer = 0 To fps_list.RowCount - 1
            If CBool((fps_list.Cells(i, 0).Value)) = True Then
                kensu += 1
            End If
        Next

        lbl_kensu.Text = kensu.ToString & "/" & fps_list.RowCount.ToString
    End Sub

    ''' <summary>
    ''' Layout is suspended while every row is ticked so the grid repaints once at the end.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        fp_list.SuspendLayout()
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
        Next
        Call SetSelectKensu()
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        fp_list.SuspendLayout()
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
        Next
        Call SetSelectKensu()
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Same scheme as GetBunrui, for the second category list and cbo_con2/ListBunCd2.
    ''' </summary>
    Private Sub GetBunrui2()
        Dim sqlstr As String
        Dim RS As New DataSet

        sqlstr = "Select cust_bunrui2 From m_cust_bunrui2 " + vbCrLf
        sqlstr &= "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui2"

        If MySqlSelect(sqlstr, RS, True) = False Then
            Exit Sub
        End If

        ListBunCd2.Add("")
        cbo_con2.Items.Add("")
        Dim index As Integer = 0
        'データがあればデータを取得
        If RS.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In RS.Tables(0).Rows
                ListBunCd2.Add(CStr(BlankCheckValue(dr("cust_bunrui2"))))
                cbo_con2.Items.Add(BlankCheckValue(dr("cust_bunrui2")))
            Next
        End If
        cbo_con2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Opens a non-modal calendar preset to the start date when the text parses, otherwise without
    ''' a preset. Its Click_day event writes the picked date back through setdate_s.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        Dim fob As New cmn.Frm_Calendar

        If txt_dts.Text = "" Then

        Else
            Try
                fob.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try
        End If
        ' Places the calendar 20 pixels below the top-left corner of the text box, in screen
        ' coordinates.
        fob.Location = txt_dts.PointToScreen(New Point(0, 20))
        AddHandler fob.Click_day, AddressOf setdate_s
        fob.Show()
    End Sub

    Private Sub setdate_s(ByVal dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        Dim fob As New cmn.Frm_Calendar

        If txt_dte.Text = "" Then

        Else
            Try
                fob.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If
        fob.Location = txt_dte.PointToScreen(New Point(0, 20))
        AddHandler fob.Click_day, AddressOf setdate_e
        fob.Show()

    End Sub

    Private Sub setdate_e(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Sets idt_s and idt_e and returns True, or shows a message, focuses the faulty box and
    ''' returns False. Month mode uses the year box with the start and end months; period mode
    ''' parses the two date text boxes.
    ''' </summary>
    Private Function GetHiduke() As Boolean
        '期間指定
        If rb_dt1.Checked = True Then
            Try
                ' The start is always the first day of the start month in the given year.
                idt_s = Date.Parse(mtb_y.Text & "/" & mtb_ms.Text & "/01")
                If CheckDate(idt_s, "日付") = False Then
                    mtb_y.Focus()
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                mtb_y.Focus()
                Return False
            End Try

            Try
                ' The end date is whatever GetMatujitu returns for the first of the end month; an
                ' end month before the start month is taken from the following year.
                Dim dt_me As Date = Date.Parse(mtb_y.Text & "/" & mtb_me.Text & "/01")
                If dt_me < idt_s Then dt_me = dt_me.AddYears(1)
                GetMatujitu(dt_me, idt_e)
                If CheckDate(idt_e, "日付") = False Then
                    mtb_y.Focus()
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                mtb_y.Focus()
                Return False
            End Try
        Else
            ' In period mode both dates are taken as typed, with any time of day that CDate
            ' accepts.
            Try
                idt_s = CDate(txt_dts.Text)
                If CheckDate(idt_s, "日付") = False Then
                    txt_dts.Focus()
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_dts.Focus()
                Return False
            End Try

            Try
                idt_e = CDate(txt_dte.Text)
                If CheckDate(idt_e, "日付") = False Then
                    txt_dte.Focus()
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                txt_dte.Focus()
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Numbers the ticked rows as invoices. It refuses while temp_seikyu holds any row, takes the
    ''' next invoice number, then in one transaction inserts a temp_seikyu row and stamps the
    ''' matching Buy rows for each ticked row, and finally recomputes each temp_seikyu amount. Any
    ''' failure rolls everything back and returns False.
    ''' </summary>
    Private Function CreateSeikyu() As Boolean
        If GetHiduke() = False Then
            Return False
        End If

        Dim sqlstr As String = ""
        Dim rs As New DataSet
        Dim snkaiFlg As Integer = 0 '請求書作成可能フラグ
        ' A non-zero row count in temp_seikyu is treated as another print run in progress and
        ' blocks this one.
        sqlstr = "SELECT Count(*) as kensu FRom temp_seikyu"
        'データ存在チェック
        If MySqlSelect(sqlstr, rs, True) = False Then
            Return False
        End If
        If rs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In rs.Tables(0).Rows
                If dr("kensu").ToString <> Nothing Then
                    snkaiFlg = CInt(dr("kensu"))
                End If
            Next
        End If
        ' With leftover rows the user gets instructions to clear the temporary data, and nothing
        ' is written.
        If snkaiFlg > 0 Then
            MessageBox.Show("請求書印刷処理を別な端末にて実行を行っている可能性があります。" & vbCrLf _
                             & "請求書印刷処理を終了してから実行してください。" & vbCrLf _
                             & "別な端末で実行をしておらず、請求書印刷ができない場合は、" & vbCrLf _
                             & "「その他」⇒「一時請求データ削除」から、一時請求データの削除を行い" & vbCrLf _
                             & "再度、請求書印刷を行ってください。")
            Return False
        End If
        '請求書№取得
        Dim snkai As Long
        ' snkai receives the first invoice number. Later ticked rows use consecutive numbers
        ' counted locally, e.g. a start of 500 with three ticked rows gives 500, 501 and 502.
        Call f_get_denno("se", "se", "請求書番号", snkai, ClsGloval.gs_company, "1", Nothing, Nothing)

        Dim biko1 As String = ""
        Dim biko2 As String = ""
        Dim biko3 As String = ""
        Dim biko4 As String = ""

        '備考の取得
        Call GetIniFile("SEIKYU", "biko1", biko1)
        ' Each remark read from the settings file becomes "" when it is missing, so the inserts
        ' never receive Nothing for these four fields.
        If biko1 = "" Or biko1 Is Nothing Then
            biko1 = ""
        End If
        Call GetIniFile("SEIKYU", "biko2", biko2)
        If biko2 = "" Or biko2 Is Nothing Then
            biko2 = ""
        End If
        Call GetIniFile("SEIKYU", "biko3", biko3)
        If biko3 = "" Or biko3 Is Nothing Then
            biko3 = ""
        End If
        Call GetIniFile("SEIKYU", "biko4", biko4)
        If biko4 = "" Or biko4 Is Nothing Then
            biko4 = ""
        End If


        '消費税区分を確認
        Dim hasusyori As String = "1"
        ' tax_kbn is stored as "0" for sotosei and "1" otherwise. hasusyori_kbn comes from the company
        ' record and stays "0" if that lookup finds nothing.
        If ClsGloval.gs_taxkbn = cls.Cls_GlovalValiable.EnumTaxKbn.sotosei Then
            hasusyori = "0"
        Else
            hasusyori = "1"
        End If

        ' comhasu feeds the hasusyori_kbn column of every inserted row.
        Dim comhasu As String = "0"
        '会社から端数処理区分を取得
        Dim C_cls As New cls.Cls_company
        If C_cls.SearchKey(ClsGloval.gs_company) = True Then
            '会社に端数処理を取得
            comhasu = C_cls.hasusyori_kbn
        End If
        C_cls.Dispose()

        ' One timestamp string, precise to the second, is written to both temp_seikyu and Buy so
        ' the final UPDATE can pair them by company, number, timestamp and billing code.
        Dim nowdt As String = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        Dim seikyuu_cd As Long
        Dim seikyuu_amount As Decimal = 0
        '***********************************************************************
        '*請求№を書き込んでから請求データへ複写する
        '***********************************************************************
        Dim progressform As New cmn.progressform
        ' The bar counts all grid rows, ticked or not, because its value is set to the loop index
        ' on every row.
        progressform.Pgbar.Maximum = fps_list.RowCount - 1
        progressform.Pgbar.Minimum = 0
        progressform.Is_syori = "データを作成中..."
        progressform.Show()
        progressform.Refresh()
        Application.DoEvents()

        '接続文字
        Dim cn As New OleDbConnection

        ' Each early exit closes and disposes the progress form it opened.
        If MSSSqlConnect(cn, True) = False Then
            progressform.Close()
            progressform.Dispose()
            Return False
        End If

        ' Opening is tried separately so a connection failure shows its own message and returns
        ' before any transaction exists.
        Try
            cn.Open()
        Catch ex As Exception
            'トランザクション失敗
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            progressform.Close()
            progressform.Dispose()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim commandTran As OleDbTransaction
        ' Every insert and update below runs on this one transaction, so a failure on any row
        ' leaves both temp_seikyu and Buy unchanged.
        commandTran = cn.BeginTransaction
        ' The form stays disabled while DoEvents runs inside the loop, so ticks cannot change
        ' mid-run; the Finally block re-enables it on every path, including the early returns.
        Me.Enabled = False
        Try
            For i As Integer = 0 To fps_list.RowCount - 1
                If CBool((fps_list.Cells(i, 0).Value)) = True Then
                    ' The billing code comes from hidden column 11. The total from column 6 is
                    ' inserted now but replaced by the recomputed sum at the end of the
                    ' transaction.
                    seikyuu_cd = CLng(fps_list.Cells(i, 11).Value)
                    seikyuu_amount = CDec(fps_list.Cells(i, 6).Value)
                    'tempの請求書テーブルデータ挿入
                    Dim prmName() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", ""}
                    Dim prmValue() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", ""}
                    'tempの請求書テーブルデータ挿入
                    sqlstr = "INSERT INTO temp_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbCrLf
                    ' Fourteen columns match fourteen ? marks, and the values in prmValue follow
                    ' the same order.
                    sqlstr += "seikyu_dt, nebiki_amount, biko1, biko2, biko3, seikyu_amount, tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbCrLf
                    sqlstr += "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
                    prmName(0) = "@company_cd"
                    prmValue(0) = ClsGloval.gs_company
                    prmName(1) = "@seikyu_no"
                    prmValue(1) = snkai.ToString
                    prmName(2) = "@seikyu_reg_dt"
                    prmValue(2) = nowdt
                    prmName(3) = "@seikyu_cd"
                    prmValue(3) = seikyuu_cd.ToString
                    prmName(4) = "@seikyu_dt"
                    prmValue(4) = Nothing
                    prmName(5) = "@nebiki_amount"
                    prmValue(5) = "0"
                    prmName(6) = "@biko1"
                    prmValue(6) = biko1
                    prmName(7) = "@biko2"
                    prmValue(7) = biko2
                    prmName(8) = "@biko3"
                    prmValue(8) = biko3
                    prmName(9) = "@seikyu_amount"
                    prmValue(9) = seikyuu_amount.ToString
                    prmName(10) = "@tax_rates"
                    prmValue(10) = ClsGloval.gde_tax.ToString
                    prmName(11) = "@tax_kbn"
                    prmValue(11) = hasusyori
                    prmName(12) = "@hasusyori_kbn"
                    prmValue(12) = comhasu
                    prmName(13) = "@biko4"
                    prmValue(13) = biko4
                    '実行
                    If ParmExecuteTranSaction(sqlstr, prmName, prmValue, cn, commandTran, True) = False Then
                        ' Rollback, closing and progress cleanup happen here before returning, and
                        ' the Finally block still runs afterwards.
                        commandTran.Rollback()
                        If cn.State = ConnectionState.Open Then
                            cn.Close()
                        End If
                        progressform.Close()
                        progressform.Dispose()
                        Return False
                    End If

                    ' The arrays are replaced with eight slots for the UPDATE's eight
                    ' placeholders.
                    prmName = {"", "", "", "", "", "", "", ""}
                    prmValue = {"", "", "", "", "", "", "", ""}
                    ' The date test mirrors ue_query's choice. Registration date compares Buy
                    ' directly, while shipping and scheduled dates use EXISTS on buy_detail, so a
                    ' purchase is stamped when any of its detail lines falls in range.
                    If rb_ukedt.Checked = True Then
                        'buyテーブルUPDATE基本
                        sqlstr = "UPDATE Buy SET seikyu_no = ?, seikyu_reg_dt = ? " & vbCrLf
                        sqlstr += "WHERE ( Buy.company_cd = ? ) AND " & vbCrLf
                        ' The flag tests match the search filter, so purchases already printed or
                        ' not marked for billing are not stamped.
                        sqlstr += "( Buy.seikyu_print_flg = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_taisyo_flg = ? ) AND" & vbCrLf
                        sqlstr += "( Buy.seikyu_cd = ? ) AND " & vbCrLf
                        sqlstr += "( buy.den_toroku_dt between ? and ? )" & vbCrLf
                    ElseIf rb_hassoudt.Checked = True Then
                        sqlstr = "UPDATE Buy SET seikyu_no = ?, seikyu_reg_dt = ? " & vbCrLf
                        sqlstr += "WHERE ( Buy.company_cd = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_print_flg = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_taisyo_flg = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_cd = ? ) AND " & vbCrLf
                        sqlstr += "Exists ( SELECT company_cd, denno, den_toroku_dt FROM buy_detail " & vbCrLf
                        sqlstr += "WHERE Buy.company_cd = buy_detail.company_cd and " & vbCrLf
                        sqlstr += "Buy.denno = buy_detail.denno and " & vbCrLf
                        sqlstr += "Buy.den_toroku_dt = buy_detail.den_toroku_dt and " & vbCrLf
                        sqlstr += "buy_detail.hasou_dt between ? and ? )"
                    Else
                        sqlstr = "UPDATE Buy SET seikyu_no = ?, seikyu_reg_dt = ? " & vbCrLf
                        sqlstr += "WHERE ( Buy.company_cd = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_print_flg = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_taisyo_flg = ? ) AND " & vbCrLf
                        sqlstr += "( Buy.seikyu_cd = ? ) AND " & vbCrLf
                        sqlstr += "Exists ( SELECT company_cd, denno, den_toroku_dt FROM buy_detail " & vbCrLf
                        sqlstr += "WHERE Buy.company_cd = buy_detail.company_cd and " & vbCrLf
                        sqlstr += "Buy.denno = buy_detail.denno and " & vbCrLf
                        sqlstr += "Buy.den_toroku_dt = buy_detail.den_toroku_dt and " & vbCrLf
                        sqlstr += "buy_detail.yotei_dt between ? and ? )"
                    End If
                    ' The values follow the ? order: number, timestamp, company, two flags,
                    ' billing code, then the range start and end. The last two fill the date range
                    ' of whichever branch was built.
                    prmName(0) = "@seikyu_no"
                    prmValue(0) = snkai.ToString
                    prmName(1) = "@seikyu_reg_dt"
                    prmValue(1) = nowdt
                    prmName(2) = "@company_cd"
                    prmValue(2) = ClsGloval.gs_company
                    prmName(3) = "@seikyu_print_flg"
                    prmValue(3) = "0"
                    prmName(4) = "@seikyu_taisyo_flg"
                    prmValue(4) = "1"
                    prmName(5) = "@seikyu_cd"
                    prmValue(5) = seikyuu_cd.ToString
                    prmName(6) = "@hasou_dts"
                    prmValue(6) = idt_s.ToString("yyyy/MM/dd")
                    prmName(7) = "@hasou_dte"
                    prmValue(7) = idt_e.ToString("yyyy/MM/dd")
                    '実行
                    If ParmExecuteTranSaction(sqlstr, prmName, prmValue, cn, commandTran, True) = False Then
                        commandTran.Rollback()
                        If cn.State = ConnectionState.Open Then
                            cn.Close()
                        End If
                        progressform.Close()
                        progressform.Dispose()
                        Return False
                    End If
                    '次のbuyへ向けて№アップ
                    snkai += 1
                End If
                '進捗状況表示
                progressform.Pgbar.Value = i
                ' Repaints every 20th row (0, 20, 40, ...) to keep the UI responsive without
                ' pumping messages on every row.
                If i Mod 20 = 0 Then '20回に１回実行
                    progressform.Refresh()
                    Application.DoEvents()
                End If

            Next

            '請求金額を更新します。temp_seikyuのseikyu_amountには送料は含まれていないため更新が必要
            sqlstr = "UPDATE temp_seikyu" & vbCrLf
            ' Sets every temp_seikyu row's amount to the sum of goods plus shipping over the Buy
            ' rows stamped with its company, number, timestamp and billing code, or 0 when none
            ' match. For example, two stamped purchases of 1000 and 500 give 1500.
            sqlstr += "SET seikyu_amount = isnull( " & vbCrLf
            sqlstr += "( select sum(v_syohin_detail.Syohin_amount1 + " & vbCrLf
            sqlstr += "			isnull(v_syohin_detail.Soryo,0)) as amount" & vbCrLf
            sqlstr += "FROM v_syohin_detail INNER JOIN " & vbCrLf
            sqlstr += "Buy ON " & vbCrLf
            sqlstr += "v_syohin_detail.Denno = Buy.Denno AND " & vbCrLf
            sqlstr += "v_syohin_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbCrLf
            sqlstr += "v_syohin_detail.company_cd = Buy.company_cd" & vbCrLf
            sqlstr += "Where Buy.company_cd = temp_seikyu.company_cd AND" & vbCrLf
            sqlstr += "Buy.seikyu_no = temp_seikyu.seikyu_no AND" & vbCrLf
            sqlstr += "Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND " & vbCrLf
            sqlstr += "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND " & vbCrLf
            sqlstr += "Buy.company_cd = temp_seikyu.company_cd  ), 0)"

            ' This update joins to Buy rows stamped in this same transaction, so it must run after
            ' the loop and before the commit.
            If MySqlUpdateTransaction(sqlstr, cn, commandTran, True) = False Then
                commandTran.Rollback()
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                progressform.Close()
                progressform.Dispose()
                Return False
            End If

            ' Nothing written above is visible to other connections until this commit.
            commandTran.Commit()

        Catch ex As Exception
            ' Any exception, including one thrown by a conversion inside the loop, undoes every
            ' insert and stamp made so far.
            commandTran.Rollback()
            progressform.Close()
            progressform.Dispose()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Runs after each return inside the Try, so the form is re-enabled and the connection
            ' closed on success and on every failure path.
            Me.Enabled = True
            '接続を閉じる
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        ' Reached only on success; the failure paths returned before this line after closing the
        ' progress form themselves.
        cn.Dispose() : cn = Nothing
        progressform.Close()
        progressform.Dispose()

        Return True
    End Function
End Class
