' Lists customer records from the Customer table for the current company code (only rows with
' non_search_flg '0' and send_flg '1') in the fp_list spread and lets the user search, add, edit,
' delete and open the Frm_todoke_sealPrint dialog for a row. Load runs ColumnConditionSet, then
' InitialSetup (which runs the first ue_query), then CreateHeader; closing runs
' ColumnConditionSave, so column widths and visibility round-trip through My.Settings. Grid
' columns 0 to 5 show name, kana, phone, address and the two memos; hidden columns 6 to 10 hold
' the customer id and the priority code, name, comment and color, which delete, edit, reselection
' and the balloon tip read back by index. SearchKbn, set by the radio buttons, decides the extra
' SQL filter. selectrow carries the edited row from ue_detail_add to the Frm_cust callback.
Imports cmn
Imports kihon

Public Class Frm_irai_SealPrint
    Implements cls.If_plugin
    ''' <summary>
    ''' Search mode that ue_query turns into an extra WHERE clause and ORDER BY. InitialSetup sets
    ''' it from the ini file and the radio button handlers change it.
    ''' </summary>
    Dim SearchKbn As EnumCustSearch = EnumCustSearch.All
    Dim PrintFlg As Boolean = False

    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and applied as the sheet's selection colors.
    ''' </summary>
    Dim gs_selectforecolor As New Color
    Dim gs_selectbackcolor As New Color
    ''' <summary>
    ''' Row being edited while Frm_cust is open, or Nothing when adding. ue_detail_add_after uses it
    ''' to choose between updating that row and appending a new one.
    ''' </summary>
    Private selectrow As Integer? = Nothing
    ''' <summary>
    ''' Holds at most one tip. ShowBalloonTip disposes the previous one before making a new one, and
    ''' closing disposes the last.
    ''' </summary>
    Private balloonTip As GrapeCity.Win.Components.GcBalloonTip = Nothing

    ''' <summary>
    ''' Saves the layout first, so the next load's ColumnConditionSet restores these widths and
    ''' visibility.
    ''' </summary>
    Private Sub Frm_irai_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ColumnConditionSave()
        If balloonTip IsNot Nothing Then
            balloonTip.Dispose()
            balloonTip = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Order matters: saved layout is applied first, InitialSetup then forces columns 6 to 10
    ''' hidden and queries, and CreateHeader runs last so its check marks reflect the restored
    ''' visibility.
    ''' </summary>
    Private Sub Frm_irai_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ColumnConditionSet()
        InitialSetup()

        CreateHeader()
    End Sub

    ''' <summary>
    ''' ヘッダー表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateHeader()
        ' Offers only columns 1 to 5 (kana through memo2); column 0 and the hidden data columns 6
        ' to 10 get no menu item. Each item's text is the header text, which ToolStrip_Click uses
        ' to find the column again.
        Dim items As New List(Of ToolStripMenuItem)
        Dim c As Integer
        For c = 1 To 5
            Dim item As ToolStripMenuItem = New ToolStripMenuItem
            item.Text = fps_list.ColumnHeader.Cells(0, c).Text

            ' If reading the column fails, the item keeps its default unchecked state.
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(c).Visible Then
                    item.Checked = True
                Else
                    item.Checked = False
                End If
            Catch ex As Exception

            End Try

            AddHandler item.Click, AddressOf ToolStrip_Click
            items.Add(item)
        Next
        ' cms_header is shown only by fp_list_CellClick, on a Ctrl+right-click of a column header.
        cms_header.Items.AddRange(items.ToArray)
    End Sub

    ''' <summary>
    ''' ヘッダーのアイテム選択処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        ' Flips the check mark and shows or hides every column whose header text equals the item
        ' text. The outer loop repeats the same assignments tags.Length times, with the same
        ' result. tags is non-Nothing here because the menu is only opened once tags is loaded.
        Dim target As ToolStripMenuItem = sender
        target.Checked = Not target.Checked
        For i As Integer = 0 To tags.Length - 1
            For c As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, c).Text = target.Text Then
                    fps_list.Columns(c).Visible = target.Checked
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Parallel arrays loaded from My.Settings: position i in each describes the same column
    ''' (header text, width, visibility). tags being Nothing also keeps the header menu from
    ''' opening.
    ''' </summary>
    Private tags() As String
    Private wid() As String
    Private vis() As String

    ''' <summary>
    ''' Matches saved entries to columns by header text, not index. For example, tags "A,B", widths
    ''' "120,80" and visibility "True,False" give the column headed B a width of 80 and hide it.
    ''' wid(i) and vis(i) are converted implicitly. A value that can't convert, or a wid or vis
    ''' array shorter than tags, throws, and the empty catch leaves the remaining columns as
    ''' designed.
    ''' </summary>
    Private Sub ColumnConditionSet()
        Try
            tags = Split(My.Settings.tagname_v3_i, ",")
            wid = Split(My.Settings.columnwidth_v3_i, ",")
            vis = Split(My.Settings.visikbn_v3_i, ",")

            For i As Integer = 0 To tags.Length - 1
                For c As Integer = 0 To fps_list.ColumnCount - 1
                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, c).Text) Then
                        If fps_list.ColumnHeader.Cells(0, c).Text.ToString = tags(i) Then
                            fps_list.Columns(c).Width = wid(i)
                            fps_list.Columns(c).Visible = vis(i)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes every column with a non-Nothing header, hidden ones included, in index order as three
    ''' comma-joined lists. Header text must not contain a comma, or the lists fall out of line on
    ''' reload.
    ''' </summary>
    Private Sub ColumnConditionSave()

        Try
            ' These locals shadow the tags, wid and vis fields, so the fields loaded at startup
            ' are not changed here.
            Dim tags As New List(Of String)
            Dim wids As New List(Of String)
            Dim vis As New List(Of String)

            '保存
            For c As Integer = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, c).Text) Then
                    tags.Add(fps_list.ColumnHeader.Cells(0, c).Text.ToString)
                    wids.Add(fps_list.Columns(c).Width)
                    ' Visible.ToString gives "True" or "False", which ColumnConditionSet converts
                    ' back to Boolean.
                    vis.Add(fps_list.Columns(c).Visible.ToString)
                End If
            Next
            My.Settings.tagname_v3_i = Join(tags.ToArray, ",")
            My.Settings.columnwidth_v3_i = Join(wids.ToArray, ",")
            My.Settings.visikbn_v3_i = Join(vis.ToArray, ",")
            ' Errors are swallowed, so a failed save never stops the form from closing.
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Acts on the active row. Making column 6 active and selecting columns 0 to 5 highlights the
    ''' row the user is about to delete.
    ''' </summary>
    Private Sub ue_detail_delete()
        If fps_list.RowCount <= 0 Then Exit Sub
        Dim li_row As Integer = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(li_row, 6)
        fps_list.AddSelection(li_row, 0, 1, 6)

        Dim res As DialogResult
        Dim sql As String
        Dim id As String = Nothing

        ' The id text is passed to ue_predelete's Long parameter. A Nothing id converts to 0,
        ' which ue_predelete refuses.
        If Not IsNothing(fps_list.Cells(li_row, 6).Value) Then
            id = fps_list.Cells(li_row, 6).Value.ToString
        End If

        ' Starts as a hard delete; ue_predelete clears it when Buy or Buy_detail rows still
        ' reference this customer.
        Dim del_flg As Boolean = True
        If ue_predelete(id, del_flg) = False Then
            Exit Sub
        End If

        res = MessageBox.Show("選択されている依頼主を削除します。よろしいですか？",
                              "削除の確認",
                              MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If res = DialogResult.No Then
            fps_list.ClearSelection()
            Return
        End If

        ' The SQL uses positional ? markers, so ParaData order (id, then company) must match the
        ' marker order.
        Dim Parameter(1) As String
        Dim ParaData(1) As String
        Parameter(0) = "@cd"
        ParaData(0) = id
        Parameter(1) = "@com"
        ParaData(1) = ClsGloval.gs_company

        '更新
        If del_flg = False Then
            ' Soft delete: non_search_flg '1' makes ue_query's non_search_flg = '0' filter skip
            ' the row from now on.
            sql = "Update Customer Set non_search_flg = '1' " &
                  "WHERE Customer_id = ? and company_cd = ?"
            If ParmExecute(sql, Parameter, ParaData, True) = False Then
                Exit Sub
            End If
        Else
            sql = "DELETE FROM Customer WHERE Customer_id = ? and company_cd = ?"
            If ParmExecute(sql, Parameter, ParaData, True) = False Then
                Exit Sub
            End If
        End If

        ' The grid row is removed directly rather than re-queried, for both the soft and the hard
        ' delete.
        fps_list.RemoveRows(li_row, 1)
        fps_list.ClearSelection()
        sWaitTime(1000, "削除しました")

    End Sub

    ''' <summary>
    ''' Returns False to cancel the delete (id 0 or a failed count query), otherwise True. It only
    ''' ever clears del_flg. For example, a Buy count of 0 and a Buy_detail count of 3 leave del_flg
    ''' False, so the caller runs the update instead of the DELETE.
    ''' </summary>
    Private Function ue_predelete(ByVal id As Long, Optional ByRef del_flg As Boolean = True) As Boolean

        If id = 0 Then
            MessageBox.Show("この番号は削除することはできません。", "確認")
            Return False
        End If
        Dim Sql As String = ""
        Dim ds As New DataSet

        Sql = "select Count(*) as kensu from Buy where Company_cd = '" & ClsGloval.gs_company & "' and Customer_id = " & id.ToString
        If MySqlSelect(Sql, ds, True) = False Then
            Return False

        Else
            If ds.Tables(0).Rows.Count > 0 Then
                For Each rowData As DataRow In ds.Tables(0).Rows
                    If rowData("kensu") > 0 Then
                        del_flg = False
                    End If
                Next
            End If
            ' A fresh DataSet, so the Buy_detail query's result is Tables(0) rather than an extra
            ' table.
            ds = New DataSet
        End If

        Sql = "select Count(*) as kensu from Buy_detail where Company_cd = '" & ClsGloval.gs_company & "' and Customer_id = " & id.ToString
        If MySqlSelect(Sql, ds, True) = False Then
            Return False
        Else
            If ds.Tables(0).Rows.Count > 0 Then
                For Each rowData As DataRow In ds.Tables(0).Rows
                    If rowData("kensu") > 0 Then
                        del_flg = False
                    End If
                Next
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds one SELECT from a fixed base filter plus the mode's clause. Each ? in exp_sql has one
    ''' exp_para entry in the same order, and the search text is always wrapped as %text%.
    ''' </summary>
    Private Sub ue_query()

        Dim sql As String
        Dim ds As New DataSet
        Dim exp_sql As String = ""
        Dim sort As String = ""
        Dim exp_para As New List(Of String)

        Select Case SearchKbn
            Case EnumCustSearch.All
                exp_sql = ""
                sort = "Customer_kana, Customer_name, Customer_id"
            Case EnumCustSearch.Name
                exp_sql = "and Customer_name like ? "
                exp_para.Add("%" & txt_con.Text & "%")
                sort = "Customer_name"
            Case EnumCustSearch.Tel
                ' Hyphens are stripped from both the stored numbers and the pattern. Input
                ' "090-12" becomes "%09012%", which matches a stored "090-1234-5678" (stripped to
                ' "09012345678") in any of the three phone columns.
                exp_sql = "and ((REPLACE(Customer_tel, '-', '') like REPLACE(?, '-', '')) or "
                exp_sql &= "(REPLACE(Customer_keitai, '-', '') like REPLACE(?, '-', '')) or "
                exp_sql &= "(REPLACE(Customer_tel2, '-', '') like REPLACE(?, '-', ''))) "
                exp_para.Add("%" & txt_con.Text & "%")
                exp_para.Add("%" & txt_con.Text & "%")
                exp_para.Add("%" & txt_con.Text & "%")
                sort = "Customer_tel, Customer_keitai, Customer_tel2"
            Case EnumCustSearch.Kana
                exp_sql = "and Customer_kana like ? "
                exp_para.Add("%" & txt_con.Text & "%")
                sort = "Customer_kana"
            Case EnumCustSearch.Add
                ' ISNULL keeps a null part from nulling the whole address, so the text can match
                ' across the joins between add1, add2 and add3.
                exp_sql = "and ISNULL(Customer_add1, '') + ISNULL(Customer_add2, '') + ISNULL(Customer_add3, '') like ? "
                exp_para.Add("%" & txt_con.Text & "%")
                sort = "Customer_add1, Customer_add2, Customer_add3"
            Case EnumCustSearch.Memo
                exp_sql = "and ((cust_memo like ?) or (cust_memo2 like ?)) "
                exp_para.Add("%" & txt_con.Text & "%")
                exp_para.Add("%" & txt_con.Text & "%")
                sort = "cust_memo, cust_memo2"
            ' Any other mode behaves like All: no filter, kana order.
            Case Else
                exp_sql = ""
                sort = "Customer_kana, Customer_name, Customer_id"
        End Select

        sql = "Select Customer_id, Customer_name, Customer_tel, Customer_kana, " & vbCrLf
        sql &= "ISNULL(Customer_add1, '') + ISNULL(Customer_add2, '') + ISNULL(Customer_add3, '') as address, " & vbCrLf
        sql &= "cust_memo, cust_memo2, colorcd, Customer.priority_cd, priority_name, priority_comment " & vbCrLf
        sql &= "From Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        sql &= "Customer.priority_cd = m_priority.priority_cd "
        ' The company code is inserted as a literal, while the search values are bound as
        ' parameters.
        sql &= " Where Customer.company_cd = '" & ClsGloval.gs_company & "' and " & vbCrLf
        sql &= "non_search_flg = '0' and send_flg = '1' " & exp_sql & "Order by " & sort

        Me.Cursor = Cursors.WaitCursor

        Dim sqlconect As OleDb.OleDbConnection = New OleDb.OleDbConnection
        ' A False result restores the cursor and leaves the grid unchanged.
        If MSSSqlConnect(sqlconect, True) = False Then
            Me.Cursor = Cursors.Default
            Return
        End If

        '接続文字列に書かれた設定を使用してデータベースに接続
        Try
        Using sqlComm As New OleDb.OleDbCommand

            sqlComm.Connection = sqlconect
            sqlconect.Open()
            sqlComm.CommandText = sql
            For Each para As String In exp_para
                ' OleDb binds ? markers by position, so the repeated "@con" name doesn't matter.
                ' Only the add order counts.
                sqlComm.Parameters.AddWithValue("@con", para)
            Next

            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Clears the old results first, so a query with no rows leaves an empty grid.
            fps_list.RowCount = 0
            Using dr As OleDb.OleDbDataReader = sqlComm.ExecuteReader()
                Dim ll_row As Integer = 0
                If dr.HasRows = True Then
                    'データグリッドビューへの描画を中止する。
                    fp_list.SuspendLayout()

                    Dim c As Integer
                    For c = 0 To fps_list.ColumnCount - 1
                        ' New rows arrive in SQL ORDER BY order, so any previous sort arrows would
                        ' be misleading.
                        fps_list.Columns(c).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    Dim model As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data

                    ' Rows are added through the data model one record at a time, with ll_row as
                    ' the next row index.
                    Do Until dr.Read = False
                        model.AddRows(ll_row, 1)

                        ' Blank values are skipped, leaving the cell empty.
                        If BlankCheckValue(dr("Customer_name"), TypeS.Str) <> "" Then
                            model.SetValue(ll_row, 0, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_kana"), TypeS.Str) <> "" Then
                            model.SetValue(ll_row, 1, BlankCheckValue(dr("Customer_kana"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_tel"), TypeS.Str) <> "" Then
                            model.SetValue(ll_row, 2, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("address"), TypeS.Str) <> "" Then
                            model.SetValue(ll_row, 3, BlankCheckValue(dr("address"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("cust_memo"), TypeS.Str) <> "" Then
                            model.SetValue(ll_row, 4, BlankCheckValue(dr("cust_memo"), TypeS.Str))
                        End If


                        If BlankCheckValue(dr("cust_memo2"), TypeS.Str) <> "" Then
                            model.SetValue(ll_row, 5, BlankCheckValue(dr("cust_memo2"), TypeS.Str))
                        End If

                        ' Hidden column 6 holds the id that delete, edit and OpenTodoke read back.
                        model.SetValue(ll_row, 6, dr("Customer_id"))

                        ' Hidden columns 7 to 10 feed ShowBalloonTip: the code gates the tip, the
                        ' name is its caption, the comment is its text, and the color is its back
                        ' color.
                        model.SetValue(ll_row, 7, BlankCheckValue(dr("priority_cd"), TypeS.Str))
                        model.SetValue(ll_row, 8, BlankCheckValue(dr("priority_name"), TypeS.Str))
                        model.SetValue(ll_row, 9, BlankCheckValue(dr("priority_comment"), TypeS.Str))
                        model.SetValue(ll_row, 10, BlankCheckValue(dr("colorcd"), TypeS.Str))

                        ' The color code is parsed as an HTML color such as "#FFCC00" or a named
                        ' color. A string that won't parse leaves the row's default color.
                        If BlankCheckValue(dr("colorcd"), TypeS.Str) <> "" Then
                            Dim iro As String = ""
                            iro = dr("colorcd").ToString
                            Try
                                fps_list.Rows(ll_row).BackColor = ColorTranslator.FromHtml(iro)
                            Catch ex As Exception

                            End Try
                        End If
                        ll_row += 1
                    Loop
                    fps_list.ActiveRowIndex = 0

                    fp_list.ResumeLayout(True)   '中止を終了と取消
                End If
            End Using
        End Using
        Finally
        ' Runs whether the read succeeds or throws. With no Catch, an exception still goes on to
        ' the caller after the connection is closed and the cursor restored.
        If sqlconect.State = ConnectionState.Open Then
            sqlconect.Close()
        End If
        sqlconect.Dispose()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Edit needs an active row; the customer id for the dialog comes from hidden column 6.
    ''' </summary>
    Private Sub ue_detail_add(status As EnumRowStatus)
        If status = EnumRowStatus.ModifyRow Then
            If fps_list.ActiveRowIndex < 0 Then Exit Sub
        End If

        Dim frm As New Frm_cust()
        frm.SetValue(ClsGloval)
        frm.RowStatus = status
        If status = EnumRowStatus.ModifyRow Then
            ' Must be set before ShowDialog, because ue_detail_add_after reads it when Frm_cust
            ' raises Add_After_Customer.
            selectrow = fps_list.ActiveRowIndex
            frm.il_custid = fps_list.Cells(selectrow, 6).Value
        Else
            selectrow = Nothing
        End If
        frm.ParentFrm = EnumParentFrm.Uketuke
        frm.CustKbn = EnumCustomerKbn.Irai
        ' The handler is attached to this new form instance only, which is disposed right after
        ' the dialog closes.
        AddHandler frm.Add_After_Customer, New Frm_cust.Add_After_CustomerEventHandler(AddressOf ue_detail_add_after)
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Uses only the first customer in the list. The new-row branch appends at the end and fills
    ''' columns 0 to 6 but not 7 to 10. Column 7 stays Nothing, which VB compares equal to "", so
    ''' the row header click shows no balloon tip for it until the next query.
    ''' </summary>
    Private Sub ue_detail_add_after(ByVal Customer As List(Of cls.StrCustomer))
        If Customer.Count <= 0 Then Exit Sub
        If IsNothing(selectrow) Then
            Dim lirow As Integer = fps_list.RowCount
            fps_list.AddRows(lirow, 1)
            fps_list.Cells(lirow, 0).Value = BlankCheckValue(Customer(0).Customer_name, TypeS.Str).ToString
            fps_list.Cells(lirow, 1).Value = BlankCheckValue(Customer(0).Customer_kana, TypeS.Str).ToString
            fps_list.Cells(lirow, 2).Value = BlankCheckValue(Customer(0).Customer_tel, TypeS.Str).ToString
            fps_list.Cells(lirow, 3).Value = BlankCheckValue(Customer(0).Customer_add1, TypeS.Str).ToString & BlankCheckValue(Customer(0).Customer_add2, TypeS.Str).ToString & BlankCheckValue(Customer(0).Customer_add3, TypeS.Str).ToString
            fps_list.Cells(lirow, 4).Value = BlankCheckValue(Customer(0).cust_memo, TypeS.Str).ToString
            fps_list.Cells(lirow, 5).Value = BlankCheckValue(Customer(0).cust_memo2, TypeS.Str).ToString
            fps_list.Cells(lirow, 6).Value = BlankCheckValue(Customer(0).Customer_id, TypeS.Num)
            ' Makes the new row active, scrolls it into view at the top and selects columns 0 to
            ' 5.
            fps_list.ActiveRowIndex = lirow
            fp_list.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
            fps_list.AddSelection(lirow, 0, 1, 6)
            Dim st As New cls.StrCustomer
            st.Customer_id = Customer(0).Customer_id
            Dim li As New List(Of cls.StrCustomer)
            li.Add(st)

            Dim cmnV3 As New cls.Cls_cmnV3
            ' If this call returns False, the row stays in the grid but gets no priority color.
            If cmnV3.CreateCombination(Customer(0).Customer_id, li, ClsGloval.gs_company) = False Then
                Exit Sub
            End If
            Dim cls_cust As New cls.Cls_customer
            ' Looks the customer up again to color the row by its priority color. A lookup miss or
            ' an unparsable color keeps the default color.
            If cls_cust.SearchKeyCustomer(Customer(0).Customer_id, ClsGloval.gs_company, Nothing, Nothing) Then
                Try
                    fps_list.Rows(lirow).BackColor = ColorTranslator.FromHtml(cls_cust.Cpriority_colorcd)
                Catch ex As Exception

                End Try
            End If
            cls_cust.Dispose()

        Else
            ' The edit branch rewrites only columns 0 to 5; the id in column 6 and the hidden
            ' priority columns keep their old values.
            fps_list.Cells(selectrow, 0).Value = BlankCheckValue(Customer(0).Customer_name, TypeS.Str).ToString
            fps_list.Cells(selectrow, 1).Value = BlankCheckValue(Customer(0).Customer_kana, TypeS.Str).ToString
            fps_list.Cells(selectrow, 2).Value = BlankCheckValue(Customer(0).Customer_tel, TypeS.Str).ToString
            fps_list.Cells(selectrow, 3).Value = BlankCheckValue(Customer(0).Customer_add1, TypeS.Str).ToString & BlankCheckValue(Customer(0).Customer_add2, TypeS.Str).ToString & BlankCheckValue(Customer(0).Customer_add3, TypeS.Str).ToString
            fps_list.Cells(selectrow, 4).Value = BlankCheckValue(Customer(0).cust_memo, TypeS.Str).ToString
            fps_list.Cells(selectrow, 5).Value = BlankCheckValue(Customer(0).cust_memo2, TypeS.Str).ToString

            Dim cls_cust As New cls.Cls_customer
            If cls_cust.SearchKeyCustomer(Customer(0).Customer_id, ClsGloval.gs_company, Nothing, Nothing) Then
                Try
                    ' Converts the Integer? to Integer for the row index.
                    Dim ro As Integer = selectrow
                    fps_list.Rows(ro).BackColor = ColorTranslator.FromHtml(cls_cust.Cpriority_colorcd)
                Catch ex As Exception

                End Try
            End If
            cls_cust.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Each change runs a new query. Empty text skips it, so clearing the box (as RbCheckedChanged
    ''' does) keeps the previous results on screen.
    ''' </summary>
    Private Sub txt_con_TextChanged(sender As Object, e As EventArgs) Handles txt_con.TextChanged
        If CType(sender, TextBox).Text = "" Then
            Exit Sub
        End If
        ue_query()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_detail_delete()
    End Sub

    Private Sub cb_add_Click(sender As Object, e As EventArgs) Handles cb_add.Click
        ue_detail_add(EnumRowStatus.NewRow)
        ' Returns focus to the grid after the dialog.
        Me.fp_list.Select()
    End Sub

    Private Sub cb_edit_Click(sender As Object, e As EventArgs) Handles cb_edit.Click
        ue_detail_add(EnumRowStatus.ModifyRow)
    End Sub

    Private Sub cb_todoke_Click(sender As Object, e As EventArgs) Handles cb_todoke.Click
        OpenTodoke()
    End Sub


    ''' <summary>
    ''' GetInputMap returns the spread's live map, so Put changes its Enter key behavior to no
    ''' action while focus is inside the spread. The new InputMap created first is replaced at once.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim newInputMap As New FarPoint.Win.Spread.InputMap
        newInputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        newInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub fp_list_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        ' Double-clicks on a row or column header do nothing.
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        OpenTodoke()
        Me.fp_list.Select()
        ' Cancels the spread's own double-click handling after the dialog has been shown.
        e.Cancel = True
    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

    End Sub

    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' Detached on edit-off, so the editing control never carries more than the one handler
        ' attached on edit-on.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' A row header click selects columns 0 to 5 of that row and shows the priority tip only
        ' when hidden column 7 is not empty.
        If e.RowHeader = True Then
            fps_list.ActiveRowIndex = e.Row
            fps_list.AddSelection(e.Row, 0, 1, 6)
            If fps_list.Cells(e.Row, 7).Value <> "" Then
                ShowBalloonTip(e.Row)
            End If
        End If
        If e.ColumnHeader = True Then
            ' The column menu opens only on a right-click with Ctrl held, and only after
            ' ColumnConditionSet has loaded tags.
            If tags Is Nothing Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If

        Else

        End If
    End Sub

    ''' <summary>
    ''' Caption, text and color come from hidden columns 8, 9 and 10; an empty color falls back to
    ''' SystemColors.Info. The anchor is the row's column 0 cell moved left by half its width. With
    ''' column 0 200 wide, ll_x is 100, so the BottomCenter tip points at the left edge of column 0.
    ''' </summary>
    Private Sub ShowBalloonTip(ByVal row As Integer)
        'バルーンチップ
        If balloonTip IsNot Nothing Then balloonTip.Dispose()
        Dim B As New GrapeCity.Win.Components.GcBalloonTip
        balloonTip = B

        Dim info As New GrapeCity.Win.Components.BalloonTipInformation
        info.Caption = fps_list.Cells(row, 8).Value
        info.Text = fps_list.Cells(row, 9).Value

        If fps_list.Cells(row, 10).Value <> "" Then
            Try
                info.BackColor = ColorTranslator.FromHtml(fps_list.Cells(row, 10).Value)
            Catch ex As Exception

            End Try
        Else
            info.BackColor = SystemColors.Info
        End If

        Dim ll_x As Integer
        Dim rect As Rectangle

        'ここはいい加減
        ll_x = fps_list.Columns(0).Width / 2
        rect = fp_list.GetCellRectangle(0, 0, row, 0)
        rect = New Rectangle(rect.X - ll_x, rect.Y, rect.Width, rect.Height)

        B.Show(fp_list, rect, GrapeCity.Win.Components.TipPosition.BottomCenter, info)
    End Sub


    Private Sub InitialSetup()
        '検索初期設定
        Dim flg As String = ""
        ' Ini values "0" to "3" select All, Kana, Name and Tel; a missing or other value selects
        ' All.
        GetIniFile("TYUMONSYO", "searchflg", flg)
        If flg = "" Or flg = Nothing Then flg = "0"

        Select Case flg
            Case "0"
                SearchKbn = EnumCustSearch.All
                ' When this changes the check state, the radio's CheckedChanged handler runs
                ' RbCheckedChanged, which clears txt_con and, for All, queries.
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

        '色
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        ' SelectionColors makes the sheet use the colors read just above.
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        '改行キーが動作しないようにする。
        EnterKeyOff()

        ' Forced hidden after ColumnConditionSet, so saved settings cannot make the data columns
        ' visible.
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False

        ' Runs in every mode. With empty search text a filter becomes like '%%', which still drops
        ' rows whose searched column is null.
        ue_query()
    End Sub

    ''' <summary>
    ''' Opens the dialog modally for the active row's id and name, then re-queries and finds the row
    ''' again by id to reactivate it, scroll it to the top and select it. If the row is no longer in
    ''' the results, nothing is selected. Errors during the search are swallowed.
    ''' </summary>
    Private Sub OpenTodoke()
        Dim id As String
        Dim li_row As Integer = fps_list.ActiveRowIndex
        id = fps_list.Cells(li_row, 6).Value

        Dim cap As String
        cap = fps_list.Cells(li_row, 0).Value

        Dim frm As New Frm_todoke_sealPrint
        frm.IraiId = id
        frm.IraiName = cap
        frm.MdiParent = Me.MdiParent
        frm.ShowDialog()

        ue_query()
        Try

            For x As Long = 0 To fps_list.RowCount - 1
                If fps_list.Cells(x, 6).Value = id Then
                    fps_list.ActiveRowIndex = x

                    fp_list.SetViewportTopRow(0, x)
                    fps_list.ClearSelection()
                    fps_list.AddSelection(x, 0, 1, 6)
                    Me.fp_list.Select()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try

        ' Disposed only after reselection, and only if ue_query above did not throw.
        frm.Dispose()
    End Sub

    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        ' Each radio handler acts only when its button becomes checked, because the button being
        ' unchecked raises CheckedChanged too.
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.All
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

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Add
            RbCheckedChanged()
        End If
    End Sub


    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then
            SearchKbn = EnumCustSearch.Memo
            RbCheckedChanged()
        End If
    End Sub


    Private Sub RbCheckedChanged()

        ' Clearing the text first means the TextChanged handler sees "" and does not query.
        txt_con.Text = ""
        Select Case SearchKbn
            ' Only All queries at once. The other modes show the box, set the IME (hiragana for
            ' name, address and memo, off for phone, half-width katakana for kana) and focus it,
            ' and the grid keeps the old results until the user types.
            Case EnumCustSearch.All
                txt_con.Visible = False
                ue_query()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Disable
                txt_con.Select()
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.KatakanaHalf
                txt_con.Select()
            Case EnumCustSearch.Add
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Memo
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                txt_con.Select()
        End Select

    End Sub

    ''' <summary>
    ''' Returns the same object SetValue stored. Queries and Frm_cust read ClsGloval.gs_company, so
    ''' SetValue must be called before the form loads.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get

    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' If the assignment fails, a message is shown and ClsGloval keeps its previous value.
        Try
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try

    End Sub


End Class
