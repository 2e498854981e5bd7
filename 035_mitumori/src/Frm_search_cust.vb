' Shows the customers of the current company (ClsGloval.gs_company) in the fp_list spreadsheet,
' filtered by customer kind and one search condition. The user can edit cells in place, add or
' open a customer in Frm_cust, delete a customer that no Buy or Buy_detail row uses, and export
' the list to CSV. ue_query rebuilds every grid row from the database. A cell edit sets mod_flg
' and a per-row flag in column 19, and ue_update writes only the flagged rows in one transaction.
' Column 18 carries each row's Customer_id for saving, deleting and opening the detail form.
' Column widths and visibility are restored from My.Settings by header text and saved back there.
Imports System.Data.OleDb
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports FarPoint.Win.Spread

Public Class Frm_search_cust
    Implements cls.If_plugin
    ''' <summary>
    ''' Last column that Enter navigation in fp_list_KeyDown visits; reaching it wraps to column 1
    ''' of the next row.
    ''' </summary>
    Private column_maxNo As Integer = 16

    ''' <summary>
    ''' Selection colors filled by GetSelectionColor in InitialSetup and then applied to the grid's
    ''' selection style.
    ''' </summary>
    Private gs_selectforecolor As Color = New System.Drawing.Color
    Private gs_selectbackcolor As Color = New System.Drawing.Color
    ''' <summary>
    ''' Becomes True in EditModeOff when a cell value changes, and only a fully successful ue_update
    ''' resets it. While it is set, every action that reloads or leaves the grid (query, add, open
    ''' detail, export, close) first offers to save.
    ''' </summary>
    Private mod_flg As Boolean = False

    ''' <summary>
    ''' Category codes loaded by GetBunrui, with an empty entry at index 0. The list stays
    ''' index-aligned with cbo_con.Items, and index 0 means no category filter.
    ''' </summary>
    Private ListBunCd As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Three parallel lists from GetPriority, each with an empty entry at index 0: priority codes,
    ''' display names and color strings. An index found in ListPriority is used directly in
    ''' ListPriority_Color, so the three lists must keep the same length and order.
    ''' </summary>
    Private ListPriority As List(Of String) = New List(Of String)
    Private ListPriority_Name As List(Of String) = New List(Of String)
    Private ListPriority_Color As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Customer kind filter and search mode read by ue_query; the radio button CheckedChanged
    ''' handlers set them.
    ''' </summary>
    Private CustKbn As EnumCustomerKbn = EnumCustomerKbn.Seikyu
    Private SearchKbn As EnumCustSearch = EnumCustSearch.All
    Private DsCust As New DataSet
    ''' <summary>
    ''' Last SQL text built by ue_query, which then executes it from here.
    ''' </summary>
    Private is_sql As String = ""
    ''' <summary>
    ''' Cell value captured as a String in EditModeOn and compared with the cell's value in
    ''' EditModeOff to decide whether the row changed.
    ''' </summary>
    Private OriginalVal As String
    ''' <summary>
    ''' Extra WHERE text. When it is non-empty, ue_query appends it in place of the kind and search
    ''' conditions and binds no parameters, so it must carry no ? placeholders.
    ''' toolmenu_detail_Click clears it.
    ''' </summary>
    Private is_addwhere As String = ""
    ''' <summary>
    ''' Header texts, widths and visibility strings split from My.Settings by ColumnConditionSet;
    ''' the same index in each array describes one column. tags stays Nothing until that runs, which
    ''' fp_list_CellClick checks.
    ''' </summary>
    Private tags() As String
    Private wid() As String
    Private vis() As String

    ''' <summary>
    ''' Offers to save pending edits before closing. If the user chooses to save and ue_update
    ''' leaves mod_flg set (validation or database failure), closing is cancelled so the edits stay
    ''' on screen. Answering No closes and drops them. The column layout is saved only when the form
    ''' really closes.
    ''' </summary>
    Private Sub Frm_search_cust_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If mod_flg Then
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                         "保存の確認",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.None,
                                                         MessageBoxDefaultButton.Button2)

            If result = DialogResult.Yes Then
                ue_update()
                If mod_flg Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        Call ColumnConditionSave()

    End Sub

    Private Sub Frm_search_cust_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+S saves. Focus moves to the save button first, taking it off the grid before
        ' ue_update reads the row flags.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            cb_update.Focus()
            ue_update()
        End If

    End Sub
    ''' <summary>
    ''' Order matters here. InitialSetup loads the category and priority lists and combo cell types
    ''' before ue_query fills rows. ColumnConditionSet then applies saved widths and visibility, and
    ''' CreateHeader builds its menu from visibility as it stands at that point. Columns 10–12 (flag
    ''' check boxes), 18 (raw id) and 19 (change flag) are hidden afterwards, whatever the saved
    ''' settings say.
    ''' </summary>
    Private Sub Frm_search_cust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' gs_zoom from the shared ClsGloval decides whether GcResize1 may resize the form's
        ' controls.
        If ClsGloval.gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized
        InitialSetup()
        'データ取得
        ue_query()
        Call ColumnConditionSet()
        Call CreateHeader()
        fp_list.SuspendLayout()
        fps_list.Columns.Item(10).Visible = False
        fps_list.Columns.Item(11).Visible = False
        fps_list.Columns.Item(12).Visible = False
        fps_list.Columns.Item(18).Visible = False
        fps_list.Columns.Item(19).Visible = False

        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Exposes the shared ClsGloval object to the host through cls.If_plugin, and SetValue below
    ''' replaces it. SetValue has to run before Load, because the queries read gs_company and Load
    ''' reads gs_zoom from it.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' Builds one context menu item for each of columns 1 to 17, titled with that column's header
    ''' text. ToolStrip_Click later finds columns again by that text, so the headers are expected to
    ''' be distinct. If reading a column's visibility throws, its item is left unchecked.
    ''' </summary>
    Private Sub CreateHeader()
        ' 列名のヘッダー値で、表示/非表示を制御するメニューを作る
        Dim menus As New List(Of ToolStripMenuItem)
        For i As Integer = 1 To 17
            Dim menu As New ToolStripMenuItem
            menu.Text = fps_list.ColumnHeader.Cells(0, i).Text
            '' 非表示にしない列は、チェックをつけておく
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(i).Visible Then
                    menu.Checked = True
                Else
                    menu.Checked = False
                End If

            Catch ex As Exception

            End Try
            AddHandler menu.Click, AddressOf ToolStrip_Click
            menus.Add(menu)
        Next

        cms_header.Items.AddRange(menus.ToArray())
    End Sub

    ''' <summary>
    ''' Flips the clicked item's check mark and applies it as the Visible state of every column
    ''' whose header text equals the item text. The outer loop only repeats the same assignment once
    ''' per saved tag, so the result matches a single pass. It needs tags, which ColumnConditionSet
    ''' sets at load.
    ''' </summary>
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        ' メニューのクリック（チェック⇔チェック無し）で、表示⇔非表示を切り替える
        DirectCast(sender, ToolStripMenuItem).Checked = Not DirectCast(sender, ToolStripMenuItem).Checked
        For i As Integer = 0 To tags.Length - 1
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, j).Text = DirectCast(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(j).Visible = DirectCast(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' For each saved header text, finds every column with that header and applies the width and
    ''' visibility stored at the same index. The strings convert implicitly, e.g. "120" to a width
    ''' of 120 and "False" to hidden. Any exception, such as a width list shorter than the tag list
    ''' or a non-numeric width, silently ends the loops. Columns already handled keep their new
    ''' settings, and the rest keep their designer values.
    ''' </summary>
    Private Sub ColumnConditionSet()
        Try
            tags = Split(My.Settings.tagname, ",")
            wid = Split(My.Settings.columnwidth, ",")
            vis = Split(My.Settings.VisiKbn, ",")

            For i As Integer = 0 To tags.Length - 1
                For j As Integer = 0 To fps_list.ColumnCount - 1
                    If IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                    ElseIf (fps_list.ColumnHeader.Cells(0, j).Text.ToString = tags(i)) Then
                        fps_list.Columns(j).Width = wid(i)
                        fps_list.Columns(j).Visible = vis(i)
                    End If
                Next
            Next
        Catch ex As Exception
            ''Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes the header text, width and visibility of each column that has header text as three
    ''' comma-joined lists in the same column order, so ColumnConditionSet can pair them by index.
    ''' Errors are swallowed; one raised before My.Settings.Save leaves the stored settings as they
    ''' were.
    ''' </summary>
    Private Sub ColumnConditionSave()
        Try
            Dim taglist As New List(Of String)
            Dim widlist As New List(Of String)
            Dim vislist As New List(Of String)
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                    taglist.Add(fps_list.ColumnHeader.Cells(0, j).Text.ToString)
                    widlist.Add(fps_list.Columns(j).Width)
                    vislist.Add(fps_list.Columns(j).Visible.ToString)
                End If
            Next
            My.Settings.tagname = Join(taglist.ToArray, ",")
            My.Settings.columnwidth = Join(widlist.ToArray, ",")
            My.Settings.VisiKbn = Join(vislist.ToArray, ",")
            My.Settings.Save()
        Catch ex As Exception
            ''Do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Opens Frm_cust as a modal dialog for a new customer, then reloads the list so the new row
    ''' appears in sort order. Answering No at the save prompt leaves mod_flg set, so ue_query asks
    ''' again before reloading.
    ''' </summary>
    Private Sub ue_cust_add()
        If mod_flg Then
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                         "保存の確認",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.None,
                                                         MessageBoxDefaultButton.Button2)

            If result = DialogResult.Yes Then
                ue_update()
            End If
        End If

        Dim frm = New Frm_cust

        frm.ParentFrm = EnumParentFrm.Customer
        frm.CustKbn = EnumCustomerKbn.Seikyu
        frm.RowStatus = EnumRowStatus.NewRow
        frm.ShowDialog()
        frm.Dispose()

        Call ue_query()

    End Sub
    ''' <summary>
    ''' Returns True only when the id is non-zero and neither Buy nor Buy_detail has a row for this
    ''' company and customer. Each Count(*) query yields one row, and a count above zero blocks
    ''' deletion with a message. A failed query also returns False, so deletion is refused rather
    ''' than attempted.
    ''' </summary>
    Private Function ue_predelete(id As Long) As Boolean
        ' An id of 0 comes from ue_detail_delete when the row's column 18 cell is empty, so such
        ' rows are never deleted.
        If id = 0 Then
            MessageBox.Show("この番号は削除することはできません。", "確認")
            Return False
        End If

        Dim errmsg As String = ""
        Dim ds As DataSet = New DataSet
        errmsg = "select Count(*) as kensu " _
               & "from Buy " _
               & "where Company_cd = '" & ClsGloval.gs_company & "' and Customer_id = " & id.ToString
        If MySqlSelect(errmsg, ds, True) = False Then
            Return False
        Else
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    If dr("kensu") > 0 Then
                        MessageBox.Show("注文書でデータが登録されているため、削除することはできません。", "確認")
                        Return False
                    End If
                Next
            End If

            ' The second count gets a fresh DataSet so that Tables(0) holds only its own result.
            ds = New DataSet
            errmsg = "select Count(*) as kensu " _
                   & "from Buy_detail " _
                   & "where Company_cd = '" & ClsGloval.gs_company & "' and Customer_id = " & id.ToString
            If MySqlSelect(errmsg, ds, True) = False Then
                Return False
            Else
                If ds.Tables(0).Rows.Count > 0 Then
                    For Each dr As DataRow In ds.Tables(0).Rows
                        If dr("kensu") > 0 Then
                            MessageBox.Show("注文書でデータが登録されているため、削除することはできません。", "確認")
                            Return False
                        End If
                    Next
                End If

                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Deletes the customer on the active row once ue_predelete allows it and the user confirms.
    ''' Columns 0–16 of that row are selected so the highlighted row named in the prompt is visible.
    ''' The database row is deleted by Customer_id and company, then only that grid row is removed;
    ''' the list is not requeried.
    ''' </summary>
    Private Sub ue_detail_delete()

        If fps_list.RowCount <= 0 Then Exit Sub

        Dim selectrow As Integer = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(selectrow, 18)
        fps_list.AddSelection(selectrow, 0, 1, 17)

        Dim result As DialogResult
        Dim UpdSql As String
        Dim id As Long = 0
        If IsNothing(fps_list.Cells(selectrow, 18).Value) = False Then
            id = CType(fps_list.Cells(selectrow, 18).Value, Long)
        End If

        If ue_predelete(id) = False Then
            Exit Sub
        End If

        result = MessageBox.Show("反転表示されている行を削除します。よろしいですか？",
                                 "削除の確認",
                                 MessageBoxButtons.YesNo,
                                 MessageBoxIcon.Question,
                                 MessageBoxDefaultButton.Button2)

        ' Answering No only clears the selection; the grid row and the database are untouched.
        If result = Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
        Else
            If id <> 0 Then

                ' The values follow the order of the ? placeholders in the statement: customer id
                ' first, then company.
                Dim para() As String = {"", ""}
                Dim value() As String = {"", ""}
                UpdSql = " Delete From Customer Where Customer_id = ? and company_cd = ?"

                para(0) = "@cd"
                value(0) = id.ToString
                para(1) = "@com"
                value(1) = ClsGloval.gs_company

                ' If the delete fails, the method returns and the grid row stays in place.
                If ParmExecute(UpdSql, para, value, True) = False Then
                    Exit Sub
                End If

            End If

            fps_list.RemoveRows(selectrow, 1)
            fps_list.ClearSelection()
            sWaitTime(1000, "削除しました")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. It builds the SQL from CustKbn, SearchKbn and the condition
    ''' controls, binds the user's text as positional parameters, then streams rows straight into
    ''' the sheet's data model. Every loaded row gets 0 in column 19, so a fresh load has nothing to
    ''' save. Exceptions during the read are not caught here, but the Finally block still closes the
    ''' connection and restores the cursor.
    ''' </summary>
    Private Sub ue_query()

        If mod_flg Then
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                         "保存の確認",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.None,
                                                         MessageBoxDefaultButton.Button2)

            If result = DialogResult.Yes Then
                ue_update()
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim sql As String = ""
        Dim kbnstr As String = ""
        Dim csearch_sql As String = ""
        Dim con As String = ""
        Dim prm As New List(Of String)

        Dim start_no As Long = 0
        Dim end_no As Long = 9999999
        ' EnumCustomerKbn.All matches no case, so kbnstr stays empty and no flag filter is
        ' applied.
        Select Case CustKbn
            Case EnumCustomerKbn.Irai
                kbnstr = "AND ( Customer.send_flg = '1' ) "
            Case EnumCustomerKbn.Todoke
                kbnstr = "AND ( Customer.receive_flg = '1' ) "
            Case EnumCustomerKbn.Seikyu
                kbnstr = "AND ( Customer.seikyu_flg = '1' ) "
        End Select

        ' Each text condition adds the % wildcards inside the SQL and binds the user's text as a
        ' parameter; empty text adds no condition. Parameters are added in the same order as the ?
        ' marks they fill.
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                con = txt_con.Text
                If con <> "" Then
                    csearch_sql = "AND ( Customer_kana like '%' + ? + '%') "
                    prm.Add(con)
                End If
            Case EnumCustSearch.Name
                con = txt_con.Text
                If con <> "" Then
                    csearch_sql = "AND ( Customer_name like '%' + ? + '%') "
                    prm.Add(con)
                End If
            Case EnumCustSearch.Tel
                con = txt_con.Text
                If con <> "" Then
                    ' Hyphens are stripped from both the stored numbers and the pattern before
                    ' matching. For example, input "03-1234" becomes "%031234%", which matches a
                    ' stored "03-1234-5678" read as "0312345678". The same value is bound three
                    ' times, once for each ? in the tel, keitai and tel2 tests.
                    csearch_sql = "AND ( ( REPLACE( Customer_tel, '-', '' ) like REPLACE( '%' + ? + '%', '-', '' ) ) OR "
                    csearch_sql &= "( REPLACE( Customer_keitai, '-', '' ) like REPLACE( '%' + ? + '%', '-', '' ) ) OR "
                    csearch_sql &= "( REPLACE( Customer_tel2, '-', '' ) like REPLACE( '%' + ? + '%', '-', '' ) ) ) "
                    prm.Add(con)
                    prm.Add(con)
                    prm.Add(con)
                End If

            Case EnumCustSearch.Add
                con = txt_con.Text
                If con <> "" Then
                    ' The three address parts are joined, with nulls read as empty, so a term that
                    ' spans add1 and add2 still matches.
                    csearch_sql = "AND ( ISNULL( Customer_add1, '' ) + ISNULL( Customer_add2, '' ) + ISNULL( Customer_add3, '' ) like '%' + ? + '%' ) "
                    prm.Add(con)
                End If

            Case EnumCustSearch.Bunrui
                ' cbo_con and ListBunCd share indexes, and index 0 holds the empty entry, which
                ' applies no category filter.
                con = ListBunCd.Item(cbo_con.SelectedIndex)
                If con <> "" Then
                    csearch_sql = "AND ( cust_bunrui = ? ) "
                    prm.Add(con)
                End If

            ' Numbers that fail to convert fall back to the full range: a blank or non-numeric
            ' start becomes 0, and such an end becomes 9999999. For example, start "120" with end
            ' "abc" gives between 120 and 9999999. Both bounds are Longs, so only digits reach the
            ' SQL. Leaving txt_nos copies its text into txt_noe, so typing only a start number
            ' searches that single id.
            Case EnumCustSearch.No
                Try
                    start_no = CType(txt_nos.Text, Long)
                Catch ex As Exception
                    start_no = 0
                End Try

                Try
                    end_no = CType(txt_noe.Text, Long)
                Catch ex As Exception
                    end_no = 9999999
                End Try
                csearch_sql = "AND ( Customer_id between " & start_no.ToString & " and " & end_no.ToString & " ) "

            Case EnumCustSearch.Memo
                con = txt_con.Text
                If con <> "" Then
                    csearch_sql = "AND ( ( Cust_memo like '%' + ? + '%') OR ( Cust_memo2 like '%' + ? + '%' ) ) "
                    prm.Add(con)
                    prm.Add(con)
                End If
        End Select

        ' Only customers of the current company with non_search_flg '0' are read. The LEFT OUTER
        ' JOIN keeps customers whose priority_cd has no m_priority row; their colorcd is null, so
        ' the row keeps its default color.
        sql = sql & "SELECT Customer_id, Customer_name, Customer_name2, Customer_zip, Customer_add1," & vbCrLf
        sql = sql & "Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_kana, send_flg, " & vbCrLf
        sql = sql & "receive_flg, seikyu_flg, cust_memo, cust_bunrui, keisyo, m_priority.colorcd, Customer.priority_comment, Customer.priority_cd " & vbCrLf
        sql = sql & "FROM Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        sql = sql & "Customer.priority_cd = m_priority.priority_cd "
        sql = sql & "WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) and ( non_search_flg = '0' ) " & vbCrLf
        ' When is_addwhere is set, it replaces both the kind condition and the search condition.
        If is_addwhere <> "" Then
            sql = sql & is_addwhere
        Else
            sql = sql & kbnstr & vbCrLf
            sql = sql & csearch_sql & vbCrLf
        End If

        ''Sortの初期状態を設定する
        sql = sql & "ORDER BY Customer_kana, Customer_name, Customer_id"


        is_sql = sql

        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using command As OleDbCommand = New OleDbCommand()
            command.Connection = cn
            cn.Open()
            command.CommandText = is_sql
            ' Parameters are bound only when the conditions came from the controls, matching the
            ' branch above.
            If is_addwhere = "" Then
                For p As Integer = 0 To prm.Count - 1
                    command.Parameters.AddWithValue("@p" & p.ToString, prm(p))
                Next
            End If
            ' Setting RowCount to 0 clears the previous result. Rows are then appended at rowcnt,
            ' which also becomes the count shown in lbl_kensu (0 when nothing matches).
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0

            Using reader As OleDbDataReader = command.ExecuteReader()
                Dim rowcnt As Integer = 0
                If reader.HasRows Then
                    fp_list.SuspendLayout()
                    For i As Integer = 0 To fps_list.ColumnCount - 1
                        ' Sort indicators are cleared because the new rows arrive in the ORDER BY
                        ' order, not in any earlier column sort.
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next
                    ' Values go to the DefaultSheetDataModel directly, while locks and colors
                    ' still go through the sheet's Cells and Rows.
                    Dim DMDL As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data

                    While reader.Read
                        DMDL.AddRows(rowcnt, 1)
                        ' Blank values are skipped, so the cell stays Nothing rather than holding
                        ' an empty string.
                        If BlankCheckValue(reader("Customer_name"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 1, BlankCheckValue(reader("Customer_name"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_name2"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 2, BlankCheckValue(reader("Customer_name2"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_kana"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 3, BlankCheckValue(reader("Customer_kana"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_zip"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 4, reader("Customer_zip"))
                        If BlankCheckValue(reader("Customer_add1"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 5, BlankCheckValue(reader("Customer_add1"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_add2"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 6, BlankCheckValue(reader("Customer_add2"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_add3"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 7, BlankCheckValue(reader("Customer_add3"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_tel"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 8, BlankCheckValue(reader("Customer_tel"), TypeS.Str))
                        If BlankCheckValue(reader("Customer_fax"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 9, BlankCheckValue(reader("Customer_fax"), TypeS.Str))
                        ' Flags become Booleans for the check box columns 10–12; anything other
                        ' than "1", including null, becomes False.
                        If reader("send_flg").ToString = "1" Then
                            DMDL.SetValue(rowcnt, 10, True)
                        Else
                            DMDL.SetValue(rowcnt, 10, False)
                        End If
                        If reader("receive_flg").ToString = "1" Then
                            DMDL.SetValue(rowcnt, 11, True)
                        Else
                            DMDL.SetValue(rowcnt, 11, False)
                        End If

                        If reader("seikyu_flg").ToString = "1" Then
                            DMDL.SetValue(rowcnt, 12, True)
                        Else
                            DMDL.SetValue(rowcnt, 12, False)
                        End If
                        If reader("cust_bunrui").ToString <> Nothing Then
                            DMDL.SetValue(rowcnt, 13, reader("cust_bunrui").ToString)
                        End If
                        If BlankCheckValue(reader("cust_memo"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 14, BlankCheckValue(reader("cust_memo"), TypeS.Str))
                        ' The comment cell in column 16 is editable only when a priority is set.
                        ' EditModeOff applies the same rule after the user changes column 15.
                        If BlankCheckValue(reader("priority_cd"), TypeS.Str) <> "" Then
                            DMDL.SetValue(rowcnt, 15, BlankCheckValue(reader("priority_cd"), TypeS.Str))
                            fps_list.Cells(rowcnt, 16).Locked = False

                        Else
                            fps_list.Cells(rowcnt, 16).Locked = True
                        End If

                        If BlankCheckValue(reader("priority_comment"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 16, BlankCheckValue(reader("priority_comment"), TypeS.Str))
                        ' Column 17 shows the id zero-padded to six digits (42 becomes "000042").
                        ' Column 18 keeps the raw value used for saving, deleting and opening the
                        ' detail form.
                        DMDL.SetValue(rowcnt, 17, CType(reader("Customer_id"), Long).ToString("000000"))
                        DMDL.SetValue(rowcnt, 18, reader("Customer_id"))
                        ' Column 19 is the change flag: 0 when loaded, 1 after an edit.
                        ' ue_preupdate and ue_update read it.
                        DMDL.SetValue(rowcnt, 19, 0)
                        If BlankCheckValue(reader("keisyo"), TypeS.Str) <> "" Then DMDL.SetValue(rowcnt, 20, BlankCheckValue(reader("keisyo"), TypeS.Str))
                        ' colorcd is parsed as an HTML color string; a value FromHtml cannot parse
                        ' leaves the row's color unchanged.
                        If BlankCheckValue(reader("colorcd"), TypeS.Str) <> "" Then
                            Dim setcol = ""
                            setcol = reader("colorcd").ToString
                            Try
                                fps_list.Rows(rowcnt).BackColor = System.Drawing.ColorTranslator.FromHtml(setcol)
                            Catch ex As Exception

                            End Try

                        End If

                        rowcnt = rowcnt + 1
                    End While
                    fps_list.ActiveRowIndex = 0
                    fp_list.ResumeLayout(True)
                End If
                Me.lbl_kensu.Text = rowcnt.ToString
            End Using
        End Using
        Finally

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Dispose()

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Refuses to save an empty grid. For each row flagged in column 19, at least one of the three
    ''' flag check boxes (columns 10–12) must be set. The first flagged row with all three False is
    ''' scrolled into view, made active on column 10, and stops the save. Unflagged rows are not
    ''' checked.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        For i As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 19).Value = 1 Then
                If fps_list.Cells(i, 10).Value = False AndAlso fps_list.Cells(i, 11).Value = False AndAlso fps_list.Cells(i, 12).Value = False Then
                    MessageBox.Show((i + 1).ToString & "行目の区分が入力されていません。", "確認")
                    fp_list.SetViewportTopRow(0, i)
                    fps_list.ActiveRowIndex = i
                    fps_list.SetActiveCell(i, 10)
                    fp_list.Select()
                    Return False
                End If

            End If
        Next i
        Return True

    End Function

    ''' <summary>
    ''' Saves every row flagged in column 19 through cls.Cls_customer.UpdateCustomer, all in one
    ''' transaction on one connection. mod_flg is cleared only on the full success path. Validation
    ''' failure, connection failure, a False from UpdateCustomer and an exception all leave it True,
    ''' which is what FormClosing checks before cancelling the close.
    ''' </summary>
    Private Sub ue_update()
        Me.Cursor = Cursors.WaitCursor

        Dim cnt As Integer = 0

        If Not ue_preupdate() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        '接続オブジェクト生成
        Dim Cn As New System.Data.OleDb.OleDbConnection

        'データベース接続
        If Not MSSSqlConnect(Cn, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        '開く
        Try
            Cn.Open()
        Catch
            If Cn.State = ConnectionState.Open Then
                Cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return
        End Try

        ' Rows are written in grid order inside this transaction, and an exception rolls all of
        ' them back.
        Dim Tran As OleDbTransaction = Cn.BeginTransaction

        Try

            Do While cnt < fps_list.RowCount
                If fps_list.Cells(cnt, 19).Value = 1 Then


                    ' Column 18 holds the Customer_id that ue_query read, so every row saved here
                    ' updates an existing customer; new customers are created through Frm_cust.
                    Dim custid As Long = fps_list.Cells(cnt, 18).Value

                    Dim cls_cust As New cls.Cls_customer
                    cls_cust.Cname = BlankCheckValue(fps_list.Cells(cnt, 1).Value, TypeS.Str)
                    cls_cust.Cname2 = BlankCheckValue(fps_list.Cells(cnt, 2).Value, TypeS.Str)
                    cls_cust.Ckana = BlankCheckValue(fps_list.Cells(cnt, 3).Value, TypeS.Str)
                    cls_cust.Czip = BlankCheckValue(fps_list.Cells(cnt, 4).Value, TypeS.Str)
                    cls_cust.Cadd1 = BlankCheckValue(fps_list.Cells(cnt, 5).Value, TypeS.Str)
                    cls_cust.Cadd2 = BlankCheckValue(fps_list.Cells(cnt, 6).Value, TypeS.Str)
                    cls_cust.Cadd3 = BlankCheckValue(fps_list.Cells(cnt, 7).Value, TypeS.Str)
                    cls_cust.Ctel = BlankCheckValue(fps_list.Cells(cnt, 8).Value, TypeS.Str)
                    cls_cust.Cfax = BlankCheckValue(fps_list.Cells(cnt, 9).Value, TypeS.Str)

                    ' The check box values are turned back into the '1' and '0' strings that the
                    ' query read.
                    If fps_list.Cells(cnt, 10).Value Then
                        cls_cust.Csendflg = "1"
                    Else
                        cls_cust.Csendflg = "0"
                    End If
                    If fps_list.Cells(cnt, 11).Value Then
                        cls_cust.Crecflg = "1"
                    Else
                        cls_cust.Crecflg = "0"
                    End If
                    If fps_list.Cells(cnt, 12).Value Then
                        cls_cust.Cseikyuflg = "1"
                    Else
                        cls_cust.Cseikyuflg = "0"
                    End If
                    ' An empty combo cell gives Nothing rather than a blank string. VB's string
                    ' comparison treats Nothing and "" alike, so either value takes the Nothing
                    ' branch.
                    If fps_list.Cells(cnt, 13).Value <> Nothing Then
                        cls_cust.CBun = BlankCheckValue(fps_list.Cells(cnt, 13).Value, TypeS.Str)
                    Else
                        cls_cust.CBun = Nothing
                    End If

                    cls_cust.Cmemo = BlankCheckValue(fps_list.Cells(cnt, 14).Value, TypeS.Str)
                    If fps_list.Cells(cnt, 15).Value <> Nothing Then
                        cls_cust.Cpriority = BlankCheckValue(fps_list.Cells(cnt, 15).Value, TypeS.Str)
                    Else
                        cls_cust.Cpriority = Nothing
                    End If

                    cls_cust.Cpriority_comment = BlankCheckValue(fps_list.Cells(cnt, 16).Value, TypeS.Str)

                    ' A False result leaves without committing. The Finally block still closes the
                    ' connection, and mod_flg stays True.
                    If cls_cust.UpdateCustomer(custid, ClsGloval.gs_company, Cn, Tran) = False Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                cnt = cnt + 1
            Loop

            Tran.Commit()
            ' Every row's flag is reset to 0 once the save is committed, flagged or not.
            For cnt = 0 To fps_list.RowCount - 1
                fps_list.Cells(cnt, 19).Value = 0
            Next

        Catch ex As Exception
            '失敗したときの処理
            Tran.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            If Cn.State = ConnectionState.Open Then
                Cn.Close()
            End If
        End Try
        ' Reached only on success; every error path leaves through Exit Sub or Return before it.
        Cn.Dispose()
        sWaitTime(1000, "保存しました")

        mod_flg = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes columns 1–17 of every row to a CSV file chosen by the user, with the custom column
    ''' header texts as the first line. Column 17 supplies the zero-padded id, while the raw id and
    ''' change flag in columns 18 and 19 are left out. Pending edits are offered for saving first,
    ''' but the file is written from the grid whether or not they are saved.
    ''' </summary>
    Private Sub ue_export()
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Exit Sub
        End If

        If mod_flg Then
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                         "保存の確認",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.None,
                                                         MessageBoxDefaultButton.Button2)

            If result = DialogResult.Yes Then
                ue_update()
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.Filter = "CSVファイル|*.csv"
        SaveFileDialog1.DefaultExt = "csv"
        'ダイアログを表示する
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim strFilePath As String = ""
        strFilePath = SaveFileDialog1.FileName

        Try
            ' Arguments: start row 0, start column 1, RowCount rows and 17 columns; every cell is
            ' delimited, with a comma between cells and CRLF between rows.
            Me.fps_list.SaveTextFileRange(
                0, 1, fps_list.RowCount, 17, strFilePath, FarPoint.Win.Spread.TextFileFlags.ForceCellDelimiter, FarPoint.Win.Spread.Model.IncludeHeaders.ColumnHeadersCustomOnly, vbCrLf, ",", "")
        Catch ex As Exception
            MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        sWaitTime(1000, "出力しました")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        Call ue_detail_delete()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_cust_add.Click
        Call ue_cust_add()    ''新規お客様
    End Sub


    Private Sub cb_export_Click(sender As Object, e As EventArgs) Handles cb_export.Click
        Call ue_export()
    End Sub

    ''' <summary>
    ''' Maps Enter to no action in the input map used while the grid or one of its child controls
    ''' has focus, so the grid's built-in Enter handling does not also move the cell;
    ''' fp_list_KeyDown does the moving.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim inputmap As New FarPoint.Win.Spread.InputMap
        inputmap = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        inputmap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' The button in column 0 opens Frm_cust in modify mode for the row's Customer_id (column 18),
    ''' then reloads the list. The view returns to the same row position, which after the reload
    ''' holds whichever customer now sorts there. If that index no longer exists, the error is
    ''' ignored.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        If e.Column = 0 Then
            If mod_flg Then
                Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                                             "保存の確認",
                                                             MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.None,
                                                             MessageBoxDefaultButton.Button2)

                If result = DialogResult.Yes Then
                    ue_update()
                End If
            End If

            Dim frm = New Frm_cust
            frm.il_custid = fps_list.Cells(e.Row, 18).Value
            frm.ParentFrm = EnumParentFrm.Customer
            frm.CustKbn = EnumCustomerKbn.Seikyu
            frm.RowStatus = EnumRowStatus.ModifyRow
            frm.ShowDialog()
            frm.Dispose()

            ue_query()

            Try
                fp_list.SetViewportTopRow(0, e.Row)
                fps_list.ActiveRowIndex = e.Row
                fps_list.ActiveColumnIndex = 0
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Row header clicks do nothing. A right click on a column header while Ctrl is held opens the
    ''' column menu at the click point, but only once ColumnConditionSet has filled tags. A click on
    ''' a cell makes that row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then
            ''行ヘッダークリックイベント
            Exit Sub
        End If

        If e.ColumnHeader = True Then
            '' Ctrlを押しながら、ヘッダークリックでメニューをだす（代用かつ、右クリックをControl.ContextMenuStripとして設定している可能性有のため）
            If tags Is Nothing Then
                Exit Sub        '' まだ、データが無い時
            Else
                If My.Computer.Keyboard.CtrlKeyDown Then
                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        Me.cms_header.Show(fp_list, New Point(e.X, e.Y))
                    End If
                End If
            End If
        Else
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub

    ''' <summary>
    ''' Enter ends editing and moves right along columns 1 to column_maxNo (16), wrapping to column
    ''' 1 of the next row, and stops at the last column of the last row. When the new cell is locked
    ''' or its column is hidden, the handler calls itself with the same key and moves on from the
    ''' new active cell. Example: on column 15 of row 4 with column 16 locked, Enter lands on 16,
    ''' recurses and ends on column 1 of row 5. The handler also runs for the editing control while
    ''' a cell is being edited.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        Dim KeyValue As Keys = e.KeyData
        Select Case KeyValue
            Case Keys.Enter
                ' Edit mode is switched off before the active cell moves, which is when
                ' EditModeOff compares and flags the edited cell.
                Me.fp_list.EditMode = False
                Dim rowint As Integer = fps_list.ActiveRowIndex
                Dim colint As Integer = fps_list.ActiveColumnIndex

                If rowint = (fps_list.RowCount - 1) And colint = column_maxNo Then
                    Exit Sub
                Else
                    If colint = column_maxNo Then
                        rowint += 1
                        colint = 1
                    Else
                        colint += 1
                    End If
                    fps_list.SetActiveCell(rowint, colint)
                    If fps_list.Cells(rowint, colint).Locked = True Then
                        fp_list_KeyDown(sender, e)
                        Return
                    End If
                    If fps_list.Columns(colint).Visible = False Then
                        fp_list_KeyDown(sender, e)
                    End If
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Unhooks the KeyDown handler that EditModeOn attached, so the editing control never carries
    ''' it twice. For any column other than 0 and 17, a value that differs from OriginalVal sets
    ''' mod_flg and flags the row in column 19. An exception in that comparison is ignored and
    ''' leaves the row unflagged.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        With fp_list.ActiveSheet
            If .ActiveColumnIndex <> 0 And .ActiveColumnIndex <> 17 Then
                Try
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        mod_flg = True
                        fps_list.Cells(.ActiveRowIndex, 19).Value = 1
                    End If
                Catch ex As Exception

                End Try
            End If

            ' After a priority change, the row is recolored from the matching ListPriority_Color
            ' entry. A code not found in ListPriority gives index -1, so the lookup throws and the
            ' color stays as it was. Column 16 is then unlocked or locked depending on whether a
            ' priority is chosen.
            If .ActiveColumnIndex = 15 Then
                Try
                    fps_list.Rows(.ActiveRowIndex).BackColor = System.Drawing.ColorTranslator.FromHtml(ListPriority_Color(ListPriority.IndexOf(fps_list.Cells(.ActiveRowIndex, 15).Value)))

                Catch ex As Exception
                End Try
                If fps_list.Cells(.ActiveRowIndex, 15).Value <> Nothing AndAlso fps_list.Cells(.ActiveRowIndex, 15).Value <> "" Then
                    fps_list.Cells(.ActiveRowIndex, 16).Locked = False
                Else
                    fps_list.Cells(.ActiveRowIndex, 16).Locked = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the input method for each column: off for 4, 8 and 9, hiragana for the text columns,
    ''' half-width katakana for column 3. The value before editing is captured as a String, except
    ''' in columns 0 and 17, which EditModeOff also skips.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        ''F2を押下してセルに入った時にTabキー移動を正常にするため、イベントを追加する。

        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        With fp_list.ActiveSheet
            ''IMEの設定
            Select Case .ActiveColumnIndex
                Case 4, 8, 9               '郵便番号
                    Me.fp_list.EditingControl.ImeMode = ImeMode.Disable
                Case 1, 2, 5, 6, 7, 14, 16
                    Me.fp_list.EditingControl.ImeMode = ImeMode.Hiragana
                Case 3
                    Me.fp_list.EditingControl.ImeMode = ImeMode.KatakanaHalf
            End Select
            If .ActiveColumnIndex <> 0 And .ActiveColumnIndex <> 17 Then
                OriginalVal = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value
            End If
        End With

    End Sub
    ''' <summary>
    ''' Toggles between two search layouts, using cb_search.Text as the state. Switching one way
    ''' hides the condition panels and resets the radios to rb_nasi and rb_all, so the list reloads
    ''' without kind or search filters. Switching back clears is_addwhere and shows the panels
    ''' again. Both paths reload the list through cb_search_ButtonClick.
    ''' </summary>
    Private Sub toolmenu_detail_Click(sender As Object, e As EventArgs) Handles toolmenu_detail.Click
        If cb_search.Text = "検索" Then
            cb_search.Text = "詳細検索"
            Me.GroupBox1.Visible = False
            Me.Panel3.Visible = False
            rb_nasi.Checked = True
            rb_all.Checked = True

            toolmenu_detail.Text = "検索"
            Call cb_search_ButtonClick(Nothing, Nothing)
        Else
            cb_search.Text = "検索"
            is_addwhere = ""
            Me.GroupBox1.Visible = True
            Me.Panel3.Visible = True
            toolmenu_detail.Text = "詳細検索"
            Call cb_search_ButtonClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Both button labels run the same query.
    ''' </summary>
    Private Sub cb_search_ButtonClick(sender As Object, e As EventArgs) Handles cb_search.ButtonClick
        If cb_search.Text = "検索" Then
            Call ue_query()
        Else
            Call ue_query()
        End If
    End Sub

    Private Sub cb_search2_Click(sender As Object, e As EventArgs) Handles cb_search2.Click
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Enter in a condition control moves focus to cb_search2 so the search can be run next; only
    ''' txt_nos moves on to txt_noe instead.
    ''' </summary>
    Private Sub rb_nasi_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_nasi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    Private Sub rb_irai_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_irai.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    Private Sub rb_todoke_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_todoke.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    Private Sub rb_seikyu_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_seikyu.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    Private Sub txt_con_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    Private Sub cbo_con_KeyDown(sender As Object, e As KeyEventArgs) Handles cbo_con.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    Private Sub txt_nos_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_nos.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txt_noe.Select()
        End If
    End Sub

    Private Sub txt_noe_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_noe.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_search2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the button being unchecked, so each handler acts only for the
    ''' newly checked one. The kind radios set CustKbn, and cb_meibo is enabled only for rb_irai.
    ''' </summary>
    Private Sub rb_nasi_CheckedChanged(sender As Object, e As EventArgs) Handles rb_nasi.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            CustKbn = EnumCustomerKbn.All
            cb_meibo.Enabled = False
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            CustKbn = EnumCustomerKbn.Irai
            cb_meibo.Enabled = True
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            CustKbn = EnumCustomerKbn.Todoke
            cb_meibo.Enabled = False
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_seikyu.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            CustKbn = EnumCustomerKbn.Seikyu
            cb_meibo.Enabled = False
            Call RbCheckedChanged()
        End If
    End Sub
    ''' <summary>
    ''' The search mode radios set SearchKbn and reset the condition inputs through
    ''' RbCheckedChanged.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.All
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Kana
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Name
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Tel
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Add
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Bunrui
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_no_CheckedChanged(sender As Object, e As EventArgs) Handles rb_no.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.No
            Call RbCheckedChanged()
        End If
    End Sub
    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        If DirectCast(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Memo
            Call RbCheckedChanged()
        End If
    End Sub
    ''' <summary>
    ''' Clears all condition inputs and shows only the control that ue_query reads for the current
    ''' SearchKbn. That is txt_con for the text modes (with a fitting input method), cbo_con for
    ''' category, or txt_nos and txt_noe with lbl_to for the number range. It then focuses that
    ''' control, or cb_search2 when there is no condition. The kind radios call it too, so changing
    ''' the kind also clears a typed condition.
    ''' </summary>
    Private Sub RbCheckedChanged()
        Me.txt_con.Text = ""
        Me.txt_nos.Text = ""
        Me.txt_noe.Text = ""
        Select Case SearchKbn
            Case EnumCustSearch.All
                Me.txt_con.Visible = False
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cb_search2.Focus()


            Case EnumCustSearch.Kana
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = ImeMode.KatakanaHalf
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Name
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = ImeMode.Hiragana
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Tel
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = ImeMode.Disable
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Add
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = ImeMode.Hiragana
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.txt_con.Select()

            Case EnumCustSearch.Bunrui
                Me.txt_con.Visible = False
                Me.cbo_con.Visible = True
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.cbo_con.Select()

            Case EnumCustSearch.No
                Me.txt_con.Visible = False
                Me.txt_nos.Visible = True
                Me.txt_noe.Visible = True
                Me.cbo_con.Visible = False
                Me.lbl_to.Visible = True
                Me.txt_nos.Select()

            Case EnumCustSearch.Memo
                Me.txt_con.Visible = True
                Me.txt_con.ImeMode = ImeMode.Hiragana
                Me.cbo_con.Visible = False
                Me.txt_nos.Visible = False
                Me.txt_noe.Visible = False
                Me.lbl_to.Visible = False
                Me.txt_con.Select()

        End Select
    End Sub


    ''' <summary>
    ''' Copies the start number to the end, so a single number searches that id alone; the user can
    ''' still change the end afterwards.
    ''' </summary>
    Private Sub txt_nos_Leave(sender As Object, e As EventArgs) Handles txt_nos.Leave
        Me.txt_noe.Text = Me.txt_nos.Text
    End Sub
    ''' <summary>
    ''' Runs before the first query. GetBunrui and GetPriority load the lookup lists and combo cell
    ''' types that ue_query, EditModeOff and the search controls depend on. The default search mode
    ''' comes from the searchflg key of TYUMONSYO via GetIniFile: "0" or blank gives all, "1" kana,
    ''' "2" name, "3" tel, and anything else all. Setting a radio's Checked also fires its handler
    ''' when the state changes.
    ''' </summary>
    Private Sub InitialSetup()

        GetBunrui()
        GetPriority()
        rb_nasi.Checked = True
        cb_meibo.Enabled = False

        Dim fstr As String = ""

        Call GetIniFile("TYUMONSYO", "searchflg", fstr)
        If fstr = "" Or fstr = Nothing Then
            fstr = "0"
        End If

        Select Case fstr
            Case "0"
                SearchKbn = EnumCustSearch.All
                rb_all.Checked = True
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
                SearchKbn = EnumCustSearch.All
                rb_all.Checked = True
        End Select
        ' The grid's selection is drawn in the colors returned by GetSelectionColor rather than in
        ' the default style.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        Call EnterKeyOff()

    End Sub

    ''' <summary>
    ''' Loads the company's categories, in searchcd order, into ListBunCd and cbo_con, both starting
    ''' with an empty entry. The same list is set as the items and item data of a combo cell type on
    ''' column 13, so the cell stores the category text itself. If the query fails, the lists,
    ''' cbo_con and column 13 are left as they were.
    ''' </summary>
    Private Sub GetBunrui()

        Dim ds As New DataSet
        Dim SQLStr As String
        SQLStr = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        SQLStr &= "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui"

        If Not MySqlSelect(SQLStr, ds, True) Then Exit Sub

        ListBunCd.Add("")
        Me.cbo_con.Items.Add("")

        Dim nums = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                ListBunCd.Add(BlankCheckValue(dr("cust_bunrui"), TypeS.Str))
                Me.cbo_con.Items.Add(BlankCheckValue(dr("cust_bunrui"), TypeS.Str))
            Next
        End If
        ' Index 0, the empty entry, is selected, so a category search starts with no filter.
        Me.cbo_con.SelectedIndex = 0

        Dim typecort As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        typecort.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        typecort.ItemData = ListBunCd.ToArray
        typecort.Items = ListBunCd.ToArray
        typecort.ListWidth = 250
        Me.fps_list.Columns(13).CellType = typecort
    End Sub

    ''' <summary>
    ''' Loads the company's priorities in code order. Column 15's combo shows ListPriority_Name, but
    ''' because EditorValue is ItemData it stores the matching ListPriority code in the cell. That
    ''' code is what EditModeOff looks up and ue_update saves. The leading empty entry lets a row
    ''' have no priority.
    ''' </summary>
    Private Sub GetPriority()

        Dim ds As New DataSet
        Dim SQLStr As String
        SQLStr = "Select priority_cd, priority_name, colorcd From m_priority " & vbCrLf
        SQLStr &= "Where company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf
        SQLStr &= "Order By priority_cd"
        If Not MySqlSelect(SQLStr, ds, True) Then Exit Sub

        ListPriority.Add("")
        ListPriority_Name.Add("")
        ListPriority_Color.Add("")

        Dim nums = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows

                ListPriority.Add(BlankCheckValue(dr("priority_cd"), TypeS.Str))
                ListPriority_Name.Add(BlankCheckValue(dr("priority_name"), TypeS.Str))
                ListPriority_Color.Add(BlankCheckValue(dr("colorcd"), TypeS.Str))

            Next
        End If

        Dim typecort As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        typecort.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        typecort.ItemData = ListPriority.ToArray
        typecort.Items = ListPriority_Name.ToArray
        typecort.ListWidth = 250

        Me.fps_list.Columns(15).CellType = typecort

    End Sub


    ''' <summary>
    ''' Owner-draw for a combo whose items line up with ListPriority_Color: each item's text is
    ''' drawn in its priority color. It falls back to the default fore color for a blank or
    ''' unparsable color, and for index -1 (the edit text). The text is centered vertically; for
    ''' example, a 20-pixel item with 14-pixel text gets y = (20 - 14) / 2 = 3.
    ''' </summary>
    Private Sub cmb_kamoku_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs)
        e.DrawFocusRectangle()
        e.DrawBackground()

        Dim cbo As ComboBox = sender

        Dim str As String
        If e.Index > -1 Then
            str = cbo.Items(e.Index).ToString
        Else
            str = cbo.Text
        End If

        ' The font and brush are created for each item and disposed once it is drawn.
        Dim f As Font = New Font(cbo.Font.FontFamily, cbo.Font.Size)
        Dim b As SolidBrush
        Try
            If e.Index > -1 Then
                If BlankCheckValue(ListPriority_Color.Item(e.Index), TypeS.Str).ToString = "" Then
                    b = New SolidBrush(e.ForeColor)
                Else

                    b = New SolidBrush(ColorTranslator.FromHtml(ListPriority_Color.Item(e.Index)))
                End If
            Else
                b = New SolidBrush(e.ForeColor)
            End If
        Catch ex As Exception
            b = New SolidBrush(e.ForeColor)
        End Try
        Dim y As Single = (e.Bounds.Height - e.Graphics.MeasureString(str, f).Height) / 2

        e.Graphics.DrawString(str, f, b, e.Bounds.X, e.Bounds.Y + y)
        f.Dispose()
        b.Dispose()

        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Replaces this login's w_cust_print rows for the company with one row per grid row, numbered
    ''' through autoid from 1 in grid order, all in one transaction. A failed statement or an
    ''' exception rolls back, so the previous work rows remain. The progress form is closed and
    ''' disposed on every return path.
    ''' </summary>
    Private Function CreateWorkData() As Boolean

        Dim prgfrm As New cmn.progressform
        ' Maximum is RowCount - 1 because the bar's value is the zero-based row index, so the bar
        ' is full on the last row.
        prgfrm.Pgbar.Maximum = fps_list.RowCount - 1
        prgfrm.Pgbar.Minimum = 0
        prgfrm.Is_syori = "データを作成中..."
        prgfrm.Show()
        prgfrm.Refresh()
        System.Windows.Forms.Application.DoEvents()

        Dim sql As String
        Dim para() As String = {"", "", ""}
        Dim values() As String = {"", "", ""}

        Dim Cn As New System.Data.OleDb.OleDbConnection

        'データベース接続
        If Not MSSSqlConnect(Cn, True) Then
            prgfrm.Close()
            prgfrm.Dispose()
            Return False
        End If
        '開く
        Try
            Cn.Open()
        Catch
            If Cn.State = ConnectionState.Open Then
                Cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            prgfrm.Close()
            prgfrm.Dispose()
            Return False
        End Try

        Dim Tran As OleDbTransaction = Cn.BeginTransaction
        Try

            ' SYSTEM_USER is evaluated by the server, so the delete and the inserts touch only
            ' rows belonging to the connection's login.
            sql = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
            para(0) = "@com"
            values(0) = ClsGloval.gs_company

            If ParmExecuteTranSaction(sql, para, values, Cn, Tran, True) = False Then
                Tran.Rollback()
                If Cn.State = ConnectionState.Open Then Cn.Close()
                prgfrm.Close()
                prgfrm.Dispose()
                Return False
            End If

            Dim no As Long = 1
            For i As Integer = 0 To fps_list.RowCount - 1

                Dim CustomerId As String = fps_list.Cells(i, 18).Value

                sql = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn, autoid ) " & vbCrLf

                sql = sql & "Values ( SYSTEM_USER, ?, ?, '1', ? )"

                ' Parameters are filled in the order of the ? marks: customer id, company, autoid.
                ' Three grid rows give autoid values 1, 2 and 3.
                para(0) = "@Customer_id"
                values(0) = CustomerId.ToString
                para(1) = "@company_cd"
                values(1) = ClsGloval.gs_company
                para(2) = "@autoid"
                values(2) = no
                no = no + 1

                If ParmExecuteTranSaction(sql, para, values, Cn, Tran, True) = False Then
                    Tran.Rollback()
                    If Cn.State = ConnectionState.Open Then Cn.Close()
                    prgfrm.Close()
                    prgfrm.Dispose()
                    Return False
                End If

                prgfrm.Pgbar.Value = i
                ' The progress form is repainted and messages are pumped only every 20 rows (i =
                ' 0, 20, 40 …), so redrawing does not slow the loop.
                If i Mod 20 = 0 Then
                    prgfrm.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If
            Next

            Tran.Commit()

        Catch ex As Exception
            '失敗したときの処理
            Tran.Rollback()
            MessageBox.Show(ex.Message)
            prgfrm.Close()
            prgfrm.Dispose()
            Return False
        Finally
            If Cn.State = ConnectionState.Open Then
                Cn.Close()
            End If
        End Try
        Cn.Dispose()
        prgfrm.Close()
        prgfrm.Dispose()
        Return True

    End Function

End Class
