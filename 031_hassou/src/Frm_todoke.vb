' Shows the delivery destinations linked to one requester (IraiId) through the Combination table
' in a spread grid, and lets the user search, add, edit and delete them, assign a product and
' quantity per row, and print slips for the checked rows. On load, saved column widths and
' visibility are restored, the search mode is read from the ini file, the product list and tekiyo
' combo are filled, and ue_query loads the grid. Printing runs ue_print → ue_ZipCheck →
' SetTyumonData → PrintDenpyo, all inside one OleDb transaction for the order data. Grid columns
' are addressed by fixed index throughout: 3 print check, 4 print count, 5 product name, 7
' quantity, 8 tekiyo, 11 customer id, 12 product code, 13 unit price, 14 syo_flg, 15 kumiawase
' flag, 16 to 19 priority code, name, comment and color. SetValue (ClsGloval), IraiId and IraiName
' must be set before the form loads, because Load queries with them.
Imports cls.Cls_TypeENM
Imports cmn
Imports print

Public Class Frm_todoke
    Implements cls.If_plugin

#Region "変数"
    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and then applied as the grid's selection colors.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' Last column that Enter moves through in fp_list_KeyDown; pressing Enter there wraps to
    ''' column 3 of the next row.
    ''' </summary>
    Private column_maxNo As Integer = 8
    ''' <summary>
    ''' Current search mode, set from the ini file in InitialSetup and by the radio buttons;
    ''' ue_query picks its extra WHERE clause, its ORDER BY and its parameters from it.
    ''' </summary>
    Private SearchKbn As EnumCustSearch = EnumCustSearch.All
    ''' <summary>
    ''' Toggled by cb_printflg_Click; True means every row was last set to checked, so the button
    ''' label shows the opposite action.
    ''' </summary>
    Private PrintFlg As Boolean = False
    ''' <summary>
    ''' Backing field of IraiId; it filters the Combination join, blocks deleting the requester
    ''' itself, becomes the parent of new destinations and is the customer of the order header.
    ''' </summary>
    Private IraiId_ As Long
    Private IraiName_ As String
    ''' <summary>
    ''' Parallel to lbx_syohin.Items: entry i of the list box shows the product whose code is
    ''' SyohinList(i); index 0 is a blank entry in both.
    ''' </summary>
    Private SyohinList As New List(Of String)
    ''' <summary>
    ''' Grid row that ue_detail_add_after and Select_Syohin write into; Nothing tells
    ''' ue_detail_add_after that the customer form was opened for new rows, which are appended
    ''' instead.
    ''' </summary>
    Private selectrow As Integer? = Nothing
    ''' <summary>
    ''' Anchor row for shift-click range checking in column 3; it changes only when a click leaves
    ''' that row checked.
    ''' </summary>
    Private il_lastclickedrow As Long = 0
    ''' <summary>
    ''' tags, wid and vis are parallel arrays split from the settings strings: entry i of each
    ''' describes the column whose header text is tags(i).
    ''' </summary>
    Dim tags() As String
    Dim wid() As String
    Dim vis() As String
    ''' <summary>
    ''' Created on the first ShowBalloonTip call and reused afterwards.
    ''' </summary>
    Private bt_balloon As GrapeCity.Win.Components.GcBalloonTip = Nothing
#End Region

    ''' <summary>
    ''' Saving here means the widths and visibility the user changed are restored by
    ''' ColumnConditionSet the next time the form opens.
    ''' </summary>
    Private Sub Frm_todoke_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '列幅、出力順、表示区分などを設定ファイルに保存
        ColumnConditionSave()
    End Sub

    ''' <summary>
    ''' Order matters: the saved layout is applied first, InitialSetup then hides columns 10 to 19
    ''' whatever was saved for them, and CreateHeader runs last so its check marks show the final
    ''' visibility.
    ''' </summary>
    Private Sub Frm_todoke_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' gs_zoom decides whether GcResize1 scales the controls when the form is resized.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        '画面表示条件設定
        Me.WindowState = FormWindowState.Maximized
        ColumnConditionSet()
        '検索条件の初期設定
        InitialSetup()
        '列表示非表示ヘッダー作成
        CreateHeader()
    End Sub

    ''' <summary>
    ''' Builds the header context menu for columns 9 and 10 only, using each column's header text as
    ''' the item text; ToolStrip_Click finds the column again by that text, so the header texts and
    ''' menu items must match exactly.
    ''' </summary>
    Private Sub CreateHeader()
        Dim toolstrip As New List(Of ToolStripMenuItem)
        For cnt As Integer = 9 To 10
            Dim Strip As New ToolStripMenuItem
            Strip.Text = fps_list.ColumnHeader.Cells(0, cnt).Text
            ' Any error while reading visibility is swallowed and the item is left unchecked.
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(cnt).Visible Then
                    Strip.Checked = True
                Else
                    Strip.Checked = False
                End If
            Catch ex As Exception
            End Try
            AddHandler Strip.Click, AddressOf ToolStrip_Click
            toolstrip.Add(Strip)
        Next
        cms_header.Items.AddRange(toolstrip.ToArray)
    End Sub

    ''' <summary>
    ''' Flips the clicked item's check mark, then sets the visibility of every column whose header
    ''' text equals the item text to the new check state; if two columns share that header text,
    ''' both change together.
    ''' </summary>
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Checked = Not DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Checked
        For count As Integer = 0 To tags.Length - 1
            For index As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, index).Text = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Text Then
                    fps_list.Columns(index).Visible = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem).Checked
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Matches columns by header text, not index, so a saved layout still applies if the column
    ''' order changes. Example: tags "A,B", wid "120,80", vis "True,False" gives the column headed B
    ''' a width of 80 and hides it. A conversion error, such as a non-numeric width or wid shorter
    ''' than tags, ends the whole loop through the empty Catch, and the remaining columns keep their
    ''' designer values.
    ''' </summary>
    Private Sub ColumnConditionSet()
        Try
            tags = Split(My.Settings.tagname_v3_t, ",")
            wid = Split(My.Settings.columnwidth_v3_t, ",")
            vis = Split(My.Settings.visikbn_v3_t, ",")
            For cnt As Integer = 0 To tags.Length - 1
                For index As Integer = 0 To fps_list.ColumnCount - 1
                    ' Columns whose header text is Nothing are skipped; ColumnConditionSave skips
                    ' the same columns, so the three saved lists stay aligned.
                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, index).Text) Then
                        If fps_list.ColumnHeader.Cells(0, index).Text.ToString = tags(cnt) Then
                            fps_list.Columns(index).Width = CSng(wid(cnt))
                            fps_list.Columns(index).Visible = CBool(vis(cnt))
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes three comma-joined lists in the same column order, so position i in each list
    ''' describes one column; widths are stored as their string form, for example 120. Any exception
    ''' drops the whole save silently.
    ''' </summary>
    Private Sub ColumnConditionSave()
        '列幅・出力順・表示非表示の保存
        Try
            Dim tagname As New List(Of String)
            Dim width As New List(Of String)
            Dim visikbn As New List(Of String)

            For i As Integer = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, i).Text) Then
                    tagname.Add(fps_list.ColumnHeader.Cells(0, i).Text.ToString)
                    width.Add(fps_list.Columns(i).Width)
                    visikbn.Add(fps_list.Columns(i).Visible.ToString)
                End If
            Next

            My.Settings.tagname_v3_t = Join(tagname.ToArray, ",")
            My.Settings.columnwidth_v3_t = Join(width.ToArray, ",")
            My.Settings.visikbn_v3_t = Join(visikbn.ToArray, ",")
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

#Region "明細削除"
    Private Sub ue_detail_delete()

        ' Nothing to delete on an empty grid.
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        ' The row's columns 0 to 10 are highlighted (one row, eleven columns) so the user can see
        ' which destination the confirmation refers to.
        Dim row As Integer = fps_list.ActiveRowIndex       'アクティブな行位置を取得
        fps_list.SetActiveCell(row, 12)                         '行全体を選択
        fps_list.AddSelection(row, 0, 1, 11)
        Dim msgRes As DialogResult                      '選択された明細を削除
        '顧客ID取得
        Dim id As String = Nothing
        ' Column 11 holds the Customer_id that ue_query or ue_detail_add_after put there.
        If Not IsNothing(fps_list.Cells(row, 11).Value) Then
            id = fps_list.Cells(row, 11).Value.ToString
        End If

        'データ削除前チェック
        Dim ynd As Boolean = True
        ' False means the delete is not allowed or a check query failed, so the user is never
        ' asked.
        If Not ue_predelete(id, ynd) Then
            Exit Sub
        End If

        ' The default button is No, so pressing Enter cancels.
        msgRes = MessageBox.Show("選択されている届け先を削除します。よろしいですか？", "削除の確認",
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If msgRes = System.Windows.Forms.DialogResult.No Then
            'キャンセル時は選択の解除
            fps_list.ClearSelection()
            Exit Sub
        End If

        'レコード削除
        Dim DelSql As String
        ' The names in Prm are labels only; the SQL uses positional ? markers, so ParamData must
        ' hold the customer id first and the company second.
        Dim Prm(1) As String
        Dim ParamData(1) As String

        'パラメータを設定
        Prm(0) = "@cd"
        ParamData(0) = id
        Prm(1) = "@com"
        ParamData(1) = ClsGloval.gs_company

        ' A customer that orders still reference is only flagged with non_search_flg '1', which
        ' ue_query filters out, so the order history keeps a valid customer; an unreferenced
        ' customer is physically deleted. The Combination link is not touched in either case.
        If ynd = False Then
            'オンオフで削除

            '削除クエリー文設定
            DelSql = "Update Customer Set non_search_flg = '1' WHERE Customer_id = ? " &
                     "and company_cd = ?"

            'SQL文実行
            If ParmExecute(DelSql, Prm, ParamData, True) = False Then
                ' On failure the grid row stays in place, so the grid still matches the database.
                Exit Sub
            End If
        Else
            '物理削除
            '削除クエリー文設定
            DelSql = "DELETE FROM Customer WHERE Customer_id = ? and company_cd = ?"

            'SQL文実行
            If ParmExecute(DelSql, Prm, ParamData, True) = False Then
                Exit Sub
            End If

        End If

        ' The grid row is removed only after the database statement succeeded.
        fps_list.RemoveRows(row, 1)
        fps_list.ClearSelection()

        sWaitTime(1000, "削除しました")
    End Sub

    'データ削除前チェック
    Private Function ue_predelete(ByVal id As Long, Optional ByRef del_flg As Boolean = True) As Boolean
        '削除対象が0の場合は不可
        If id = 0 Then
            ' Returns False and blocks the delete for id 0 and for the requester itself; otherwise
            ' it returns True unless a count query fails, and del_flg reports whether references
            ' exist.
            Windows.Forms.MessageBox.Show("この番号は削除することはできません。", "確認")
            Return False
        End If
        '依頼主と同じ場合は不可
        If id = Me.IraiId_ Then
            Windows.Forms.MessageBox.Show("この番号は依頼主であるため削除することはできません。", "確認")
            Return False
        End If
        '初期設定
        Dim selectsql As String = ""
        Dim data As New DataSet
        '発注データに参照がないか
        selectsql = "select Count(*) as kensu " & _
                    "from Buy " & _
                    "where Company_cd = '" & ClsGloval.gs_company & "' " & _
                    "and Customer_id = " & id.ToString
        ' Counts Buy rows of this company for the customer; any count above zero clears del_flg.
        ' Example: kensu 3 leads to the logical delete. A failed query returns False, so the
        ' delete is aborted.
        If MySqlSelect(selectsql, data, True) = False Then
            Return False
        Else
            If data.Tables(0).Rows.Count > 0 Then
                Dim dataRow As DataRow
                For Each dataRow In data.Tables(0).Rows
                    If dataRow.Item("kensu") > 0 Then
                        del_flg = False
                    End If
                Next
            End If
        End If

        ' A fresh DataSet keeps the second query's result from mixing with the first's Tables(0).
        data = New DataSet
        '発注明細データに参照がないか
        selectsql = "select Count(*) as kensu " & _
                    "from Buy_detail " & _
                    "where Company_cd = '" & ClsGloval.gs_company & "' " & _
                    "and Customer_id = " & id.ToString
        ' Same check on Buy_detail. del_flg is only ever set to False, never back to True, so a
        ' reference in either table forces the logical delete.
        If MySqlSelect(selectsql, data, True) = False Then
            Return False
        Else
            If data.Tables(0).Rows.Count > 0 Then
                Dim dataRow As DataRow
                For Each dataRow In data.Tables(0).Rows
                    If dataRow.Item("kensu") > 0 Then
                        del_flg = False
                    End If
                Next
            End If
        End If

        ' True only means the delete may go ahead; whether it is physical or logical depends on
        ' del_flg.
        Return True
    End Function


#End Region

#Region "クエリー"
    ''' <summary>
    ''' Lists only destinations linked to the current requester through Combination, with
    ''' non_search_flg '0' and receive_flg '1', narrowed by the search text for the current
    ''' SearchKbn, and loads them into the grid.
    ''' </summary>
    Private Sub ue_query()

        Dim sqlstr As String
        Dim data As New DataSet
        Dim selectstr As String = ""
        Dim orderbystr As String = ""
        Dim searchPrm As New List(Of String)

        ' Each case adds one "%text%" value per ? it contains, because OleDb binds parameters by
        ' position: Tel has three, Memo two, Name, Kana and Add one each, and All none.
        Select Case SearchKbn
            Case EnumCustSearch.All : selectstr = ""
                orderbystr = "Customer.Customer_kana, Customer.Customer_name, Customer.Customer_id"
            Case EnumCustSearch.Name : selectstr = "and Customer.Customer_name like ? "
                searchPrm.Add("%" & txt_con.Text & "%")
                orderbystr = "Customer.Customer_name"
            ' Hyphens are removed on both sides. Example: input "090-12" becomes the parameter
            ' "%090-12%", which REPLACE turns into "%09012%", and that matches a stored
            ' "090-1234-5678" in tel, keitai or tel2.
            Case EnumCustSearch.Tel : selectstr = "and ((REPLACE(Customer.Customer_tel, '-', '') like REPLACE(?, '-', ''))" & " or "
                selectstr = selectstr & "(REPLACE(Customer.Customer_keitai, '-', '') like REPLACE(?, '-', '')) or "
                selectstr = selectstr & "(REPLACE(Customer.Customer_tel2, '-', '') like REPLACE(?, '-', ''))) "
                searchPrm.Add("%" & txt_con.Text & "%")
                searchPrm.Add("%" & txt_con.Text & "%")
                searchPrm.Add("%" & txt_con.Text & "%")
                orderbystr = "Customer.Customer_tel, Customer.Customer_keitai, Customer.Customer_tel2"
            Case EnumCustSearch.Kana : selectstr = "and Customer.Customer_kana like ? "
                searchPrm.Add("%" & txt_con.Text & "%")
                orderbystr = "Customer.Customer_kana"
            ' Matches against the three address parts joined, so a search can span the boundary
            ' between two parts.
            Case EnumCustSearch.Add : selectstr = "and ISNULL(Customer.Customer_add1, '') + ISNULL(Customer.Customer_add2, '') + ISNULL(Customer.Customer_add3, '') like ? "
                searchPrm.Add("%" & txt_con.Text & "%")
                orderbystr = "Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3"
            Case EnumCustSearch.Memo : selectstr = "and ((Customer.cust_memo like ?) or " &
                                                    "(Customer.cust_memo2 like ?)) "
                searchPrm.Add("%" & txt_con.Text & "%")
                searchPrm.Add("%" & txt_con.Text & "%")
                orderbystr = "Customer.cust_memo, Customer.cust_memo2"
            Case Else : selectstr = ""
                orderbystr = "Customer.Customer_kana, Customer.Customer_name, Customer.Customer_id"
        End Select

        ' ISNULL on each address part keeps one NULL part from making the whole joined address
        ' NULL.
        sqlstr = "Select Customer.Customer_id, Customer.Customer_name, Customer.Customer_tel, Customer.cust_memo, Customer.cust_memo2, colorcd,  " & vbCrLf
        sqlstr = sqlstr & "ISNULL(Customer.Customer_add1, '') + ISNULL(Customer.Customer_add2, '') + ISNULL(Customer.Customer_add3, '') as address, " & vbCrLf
        sqlstr = sqlstr & "Customer.priority_cd, priority_name, priority_comment, " & vbCrLf
        sqlstr = sqlstr & "msyo1.syohin_name, msyo1.syo_flg, msyo1.tanka, msyo1.syohin_cd, msyo1.kumiawase_flg, customer.syohin_su "
        ' LEFT joins keep destinations that have no priority or no product; their columns then
        ' come back NULL and are shown blank.
        sqlstr = sqlstr & "From Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        sqlstr = sqlstr & "Customer.priority_cd = m_priority.priority_cd " & vbCrLf
        sqlstr = sqlstr & "Left outer join m_syohin msyo1 on msyo1.company_cd = Customer.company_cd AND msyo1.syohin_cd = Customer.syohin_id " & vbCrLf

        ' Combination is inner-joined through the WHERE clause, so only destinations with a
        ' Combination row for this requester appear.
        sqlstr = sqlstr & " , Combination " & vbCrLf

        sqlstr = sqlstr & "Where Combination.company_cd = Customer.company_cd and " & vbCrLf
        sqlstr = sqlstr & "Combination.Todoke_id = Customer.Customer_id and "
        ' The company is the first ? marker, so its parameter must be added before the search
        ' values; the requester id is put into the SQL as a number.
        sqlstr = sqlstr & "Combination.company_cd = ? and " & vbCrLf
        sqlstr = sqlstr & "Combination.Irainin_id = " & Me.IraiId.ToString & " and " & vbCrLf
        sqlstr = sqlstr & "Customer.non_search_flg = '0' and Customer.receive_flg = '1' " & selectstr & "Order by " & orderbystr

        '検索実行
        Me.Cursor = Cursors.WaitCursor
        ' If no connection can be prepared, the grid keeps its previous contents.
        Dim SelectCon As New System.Data.OleDb.OleDbConnection
        If Not MSSSqlConnect(SelectCon, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using ocm As New System.Data.OleDb.OleDbCommand
            ocm.Connection = SelectCon

            SelectCon.Open()
            ocm.CommandText = sqlstr
            ' Added in the same order as the ? markers: company first, then the search values.
            ' OleDb ignores the "@com" and "@con" names.
            ocm.Parameters.AddWithValue("@com", If(ClsGloval.gs_company, ""))
            For Each prmValue As String In searchPrm
                ocm.Parameters.AddWithValue("@con", prmValue)
            Next

            '行をクリアし、フォーカスの位置をリセット
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0

            Using ds As System.Data.OleDb.OleDbDataReader = ocm.ExecuteReader
                Dim lrow As Integer = 0
                If ds.HasRows Then
                    ' Layout is suspended only when there are rows, and resumed inside the same
                    ' If.
                    fp_list.SuspendLayout()
                    'シート毎の並び順を解除
                    For index As Integer = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(index).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next
                    'データモデルを取得
                    Dim SheetM As FarPoint.Win.Spread.Model.DefaultSheetDataModel
                    SheetM = fp_list.ActiveSheet.Models.Data
                    While ds.Read
                        ' lrow counts records, so the grid row index equals the record's position
                        ' in the result.
                        SheetM.AddRows(lrow, 1)
                        ' Blank values are skipped, leaving the cell empty.
                        If BlankCheckValue(ds("Customer_name"), TypeS.Str) <> "" Then SheetM.SetValue(lrow, 0, BlankCheckValue(ds("Customer_name"), TypeS.Str))
                        If BlankCheckValue(ds("Customer_tel"), TypeS.Str) <> "" Then SheetM.SetValue(lrow, 1, BlankCheckValue(ds("Customer_tel"), TypeS.Str))
                        If BlankCheckValue(ds("address"), TypeS.Str) <> "" Then SheetM.SetValue(lrow, 2, BlankCheckValue(ds("address"), TypeS.Str))
                        ' Row defaults: column 3 unchecked, column 4 (print count) 1, column 7
                        ' (quantity) 1; column 7 is overwritten from syohin_su further down.
                        SheetM.SetValue(lrow, 3, False)
                        SheetM.SetValue(lrow, 4, 1)
                        SheetM.SetValue(lrow, 7, 1)
                        If BlankCheckValue(ds("cust_memo"), TypeS.Str) <> "" Then
                            SheetM.SetValue(lrow, 9, BlankCheckValue(ds("cust_memo"), TypeS.Str))
                        End If
                        If BlankCheckValue(ds("cust_memo2"), TypeS.Str) <> "" Then
                            SheetM.SetValue(lrow, 10, BlankCheckValue(ds("cust_memo2"), TypeS.Str))
                        End If
                        ' Column 11 is the key later used by edit, delete, the zip check and
                        ' printing.
                        SheetM.SetValue(lrow, 11, ds("Customer_id"))
                        ' Columns 16 to 19 hold the priority code, name, comment and color; they
                        ' are hidden and feed ShowBalloonTip.
                        SheetM.SetValue(lrow, 16, BlankCheckValue(ds("priority_cd"), TypeS.Str))
                        SheetM.SetValue(lrow, 17, BlankCheckValue(ds("priority_name"), TypeS.Str))
                        SheetM.SetValue(lrow, 18, BlankCheckValue(ds("priority_comment"), TypeS.Str))
                        SheetM.SetValue(lrow, 19, BlankCheckValue(ds("colorcd"), TypeS.Str))
                        ' colorcd is read as an HTML color such as "#FFC0C0"; a value
                        ' ColorTranslator cannot parse leaves the row's default color.
                        If BlankCheckValue(ds("colorcd"), TypeS.Str) <> "" Then
                            Dim colorcd As String = ""
                            colorcd = ds("colorcd").ToString
                            Try
                                fps_list.Rows(lrow).BackColor = System.Drawing.ColorTranslator.FromHtml(colorcd)
                            Catch ex As Exception
                            End Try
                        End If

                        ' Product data goes to column 5 name, 12 code, 13 unit price, 14 syo_flg
                        ' and 15 kumiawase flag; these feed the checks in ue_print and the detail
                        ' built in SetTyumonData.
                        fps_list.Cells(lrow, 5).Value = BlankCheckValue(ds("syohin_name"), TypeS.Str)
                        fps_list.Cells(lrow, 12).Value = BlankCheckValue(ds("syohin_cd"), TypeS.Str)
                        fps_list.Cells(lrow, 13).Value = BlankCheckValue(ds("tanka"), TypeS.Num)
                        fps_list.Cells(lrow, 14).Value = BlankCheckValue(ds("syo_flg"), TypeS.Str)
                        fps_list.Cells(lrow, 15).Value = BlankCheckValue(ds("kumiawase_flg"), TypeS.Str)

                        ' The product name can be edited only when syo_flg is "1"; Select_Syohin
                        ' and cb_ikkatu_Click apply the same rule.
                        If fps_list.Cells(lrow, 14).Value = "1" Then
                            fps_list.Cells(lrow, 5).Locked = False
                        Else
                            fps_list.Cells(lrow, 5).Locked = True
                        End If

                        fps_list.Cells(lrow, 7).Value = BlankCheckValue(ds("syohin_su"), TypeS.Num)

                        lrow += 1
                    End While

                    ' Puts focus on the first row's print check column.
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 3)
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
        ' No Catch: an exception from the query reaches the caller, but the connection is still
        ' closed and disposed and the cursor restored.
        If SelectCon.State = ConnectionState.Open Then
            SelectCon.Close()
        End If
        SelectCon.Dispose()

        Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "詳細追加"
    ''' <summary>
    ''' Opens the customer form modally: NewRow to add destinations, ModifyRow to edit the active
    ''' row. selectrow tells ue_detail_add_after which of the two it is.
    ''' </summary>
    Private Sub ue_detail_add(ByVal status As kihon.EnumRowStatus)
        '行ステータス状態によるレコード選択チェック
        If status = kihon.EnumRowStatus.ModifyRow Then
            ' ModifyRow needs an active row; a negative index means none.
            If fps_list.ActiveRowIndex < 0 Then
                Exit Sub
            End If
        End If

        '顧客情報詳細画面オープン
        Dim frm As New kihon.Frm_cust
        frm.SetValue(ClsGloval)
        frm.RowStatus = status
        frm.il_parentid = Me.IraiId
        '通常の場合は行選択して編集
        If status = kihon.EnumRowStatus.ModifyRow Then
            ' The edited customer is taken from column 11 of the active row, and that row is
            ' remembered for the write-back.
            selectrow = fps_list.ActiveRowIndex
            frm.il_custid = fps_list.Cells(Me.selectrow, 11).Value
        Else
            selectrow = Nothing
        End If
        frm.ParentFrm = kihon.EnumParentFrm.Uketuke
        frm.CustKbn = kihon.EnumCustomerKbn.Todoke
        ' The form raises Add_After_Customer while it is still open; the handler is removed
        ' afterwards so the disposed form holds no reference to this one.
        AddHandler frm.Add_After_Customer, AddressOf ue_detail_add_after
        frm.ShowDialog()
        RemoveHandler frm.Add_After_Customer, AddressOf ue_detail_add_after
        frm.Dispose()
    End Sub
#End Region

#Region "詳細追加後処理"
    ''' <summary>
    ''' With selectrow Nothing, each returned customer is appended and linked to the requester in
    ''' Combination; otherwise only clist(0) updates the selected row. An empty list changes
    ''' nothing.
    ''' </summary>
    Private Sub ue_detail_add_after(ByVal clist As List(Of cls.StrCustomer))
        '追加時にグリッドに反映
        If clist.Count <= 0 Then Exit Sub

        If IsNothing(selectrow) Then
            ' Rows are appended after the last row. Example: with 5 rows and 2 customers, rows 5
            ' and 6 are added and row 6 becomes active.
            Dim lcount As Integer = fps_list.RowCount
            For Each item As cls.StrCustomer In clist
                fps_list.AddRows(lcount, 1)

                fps_list.Cells(lcount, 0).Value = BlankCheckValue(item.Customer_name, TypeS.Str).ToString
                fps_list.Cells(lcount, 1).Value = BlankCheckValue(item.Customer_tel, TypeS.Str).ToString
                fps_list.Cells(lcount, 2).Value = BlankCheckValue(item.Customer_add1, TypeS.Str).ToString & BlankCheckValue(item.Customer_add2, TypeS.Str).ToString & BlankCheckValue(item.Customer_add3, TypeS.Str).ToString
                ' Same defaults as ue_query: unchecked, print count 1, quantity 1; the product
                ' columns stay empty.
                fps_list.Cells(lcount, 3).Value = False
                fps_list.Cells(lcount, 4).Value = 1
                fps_list.Cells(lcount, 7).Value = 1
                fps_list.Cells(lcount, 9).Value = BlankCheckValue(item.cust_memo, TypeS.Str).ToString
                fps_list.Cells(lcount, 10).Value = BlankCheckValue(item.cust_memo2, TypeS.Str).ToString
                fps_list.Cells(lcount, 11).Value = BlankCheckValue(item.Customer_id, TypeS.Num)

                ' Row color comes from the customer's priority color; a failed lookup or an
                ' unparsable color leaves the default.
                Dim cKtmcls As New cls.Cls_customer
                If cKtmcls.SearchKeyCustomer(item.Customer_id, ClsGloval.gs_company, Nothing, Nothing) Then
                    Try
                        fps_list.Rows(lcount).BackColor = System.Drawing.ColorTranslator.FromHtml(cKtmcls.Cpriority_colorcd)
                    Catch ex As Exception
                    End Try
                End If
                cKtmcls.Dispose()

                lcount += 1
            Next

            fps_list.ActiveRowIndex = lcount - 1
            fp_list.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)                  'アクティブセル位置へスクロール

            '組合わせテーブルに反映
            Dim ocls As New cls.Cls_cmnV3

            ' Without the Combination row the new destinations would drop out of the next
            ' ue_query, whose WHERE clause requires it; if this fails, the appended rows stay in
            ' the grid.
            If ocls.CreateCombination(Me.IraiId, clist, ClsGloval.gs_company) = False Then
                Exit Sub
            End If
        Else
            ' Only name, phone, address and the memos are refreshed; product, quantity and check
            ' columns keep what the user entered.
            fps_list.Cells(Me.selectrow, 0).Value = BlankCheckValue(clist(0).Customer_name, TypeS.Str).ToString
            fps_list.Cells(Me.selectrow, 1).Value = BlankCheckValue(clist(0).Customer_tel, TypeS.Str).ToString
            fps_list.Cells(Me.selectrow, 2).Value = BlankCheckValue(clist(0).Customer_add1, TypeS.Str).ToString & BlankCheckValue(clist(0).Customer_add2, TypeS.Str).ToString & BlankCheckValue(clist(0).Customer_add3, TypeS.Str).ToString
            fps_list.Cells(Me.selectrow, 9).Value = BlankCheckValue(clist(0).cust_memo, TypeS.Str).ToString
            fps_list.Cells(Me.selectrow, 10).Value = BlankCheckValue(clist(0).cust_memo2, TypeS.Str).ToString

            Dim cKtmcls As New cls.Cls_customer
            If cKtmcls.SearchKeyCustomer(clist(0).Customer_id, ClsGloval.gs_company, Nothing, Nothing) Then
                Try
                    ' selectrow is an Integer? and is read into a plain Integer for the row index.
                    Dim row As Integer = Me.selectrow
                    fps_list.Rows(row).BackColor = System.Drawing.ColorTranslator.FromHtml(cKtmcls.Cpriority_colorcd)
                Catch ex As Exception
                End Try
            End If
            cKtmcls.Dispose()

        End If
    End Sub
#End Region

#Region "変更チェック"
    ''' <summary>
    ''' Every non-empty edit runs the query again; emptying the box does not, which is why
    ''' RbCheckedChanged can clear it without a query.
    ''' </summary>
    Private Sub txt_con_TextChanged(sender As Object, e As EventArgs) Handles txt_con.TextChanged
        If DirectCast(sender, System.Windows.Forms.TextBox).Text <> "" Then
            ue_query()
        End If
    End Sub
#End Region

#Region "前処理"

    '対象件数とパラメータチェック
    Private Function ue_preprint() As Boolean
        '印刷の対象となるデータがあるか
        If fps_list.RowCount <= 0 Then
            ' Returns False when the grid is empty or, in trial mode, when the Buy table already
            ' has more than 40 rows (all companies counted). Example: 41 blocks, 40 still prints.
            MessageBox.Show("印刷の対象となるデータがありません。")
            Return False
        End If

        '体験版チェック
        If ClsGloval.gs_taiken Then
            Dim selectSql As String = ""
            Dim data As New DataSet
            Dim max As Int64

            'まず件数を取得
            selectSql = "Select Count(*) as kensu From buy"
            ' A failed count query also blocks printing.
            If MySqlSelect(selectSql, data, True) = False Then
                Return False
            Else
                If data.Tables(0).Rows.Count > 0 Then
                    Dim dataRow As DataRow
                    For Each dataRow In data.Tables(0).Rows
                        Try
                            max = System.Convert.ToInt64(dataRow.Item("kensu"))
                        Catch ex As Exception
                            ' A value that cannot be converted counts as 0 and does not block.
                            max = 0
                        End Try
                    Next
                End If
            End If

            If max > 40 Then
                MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                Return False
            End If
        End If

        Return True

    End Function

#End Region

#Region "郵便番号入力チェック"

    ''' <summary>
    ''' Checks every checked row: the destination must load, have a non-blank zip, and
    ''' Cls_siwake.SearchKey must find data for that zip and denno. The first failing row shows a
    ''' message with its one-based row number and returns False.
    ''' </summary>
    Private Function ue_ZipCheck(ByVal denno As String) As Boolean
        Dim con As New System.Data.OleDb.OleDbConnection
        If MSSSqlConnect(con, True) = False Then
            Return False
        End If
        'トランザクションの設定
        Try
            con.Open()
        Catch ex As Exception
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' One transaction is shared by all lookups; it is committed after every row passed and
        ' rolled back on an exception.
        Dim tx As OleDb.OleDbTransaction = con.BeginTransaction                         'トランザクション設定
        Try
            Dim ktm As New cls.Cls_customer
            '選択された行の郵便番号チェック
            For i As Integer = 0 To fps_list.RowCount - 1

                ' Only rows checked in column 3 are checked.
                If fps_list.Cells(i, 3).Value = True Then

                    '届け先コード取得
                    Dim todoke_id As Long = fps_list.Cells(i, 11).Value
                    '届け先の郵便番号が取得できない場合
                    If Not ktm.SearchKeyCustomer(todoke_id, ClsGloval.gs_company, con, tx) Then
                        ktm.Dispose()
                        Exit Function
                    End If

                    '郵便番号が指定されていない時は、エラーメッセージを表示
                    If ktm.Czip.Trim = "" Then
                        ' The failing row is made active before the message so the user sees it.
                        fps_list.ActiveRowIndex = i
                        MessageBox.Show(ktm.Cname & " 様 (" & (i + 1).ToString & "行目) の郵便番号が指定されていません。" & vbCrLf & _
                                         "B2タイプの送り状は、郵便番号が必要です。")
                        Return False
                    End If

                    Dim kuro_siwake As New DrataVio.Cls_siwake
                    ' denno is the DenType passed from ue_print, converted to a string.
                    If Not kuro_siwake.SearchKey(ktm.Czip.Trim, denno, con, tx) Then
                        MessageBox.Show(ktm.Cname & " 様 (" & (i + 1).ToString & "行目) の該当郵便番号の仕訳データが見つかりません。" & vbCrLf & _
                                         "郵便番号の確認もしくは仕訳データが古くないか確認してください。")
                        Return False
                    End If

                    kuro_siwake.Dispose()

                End If
            Next

            tx.Commit()
            ktm.Dispose()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()                                                             'クローズ
                con.Dispose()                                                           'オブジェクトの解放
            End If
        End Try


        Return True

    End Function

#End Region

#Region "印刷処理"
    ''' <summary>
    ''' Order of steps: per-row product check, print-condition dialog, zip check, per-row amount
    ''' check, CheckYpriPrint, clearing the per-user work tables, writing and printing in one
    ''' transaction, and only after the commit the two external modules.
    ''' </summary>
    Private Sub ue_print()

        If ue_preprint() = False Then
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim cnt As Integer = 0
        For i = 0 To fps_list.RowCount - 1
            ' Every checked row must have a product code in column 12; the first row without one
            ' is focused and the print stops. cnt counts the checked rows.
            If fps_list.Cells(i, 3).Value = True Then
                Dim shnnam As String
                If Not IsNothing(fps_list.Cells(i, 12).Value) Then
                    shnnam = BlankCheckValue(fps_list.Cells(i, 12).Value, TypeS.Str)
                Else
                    shnnam = Nothing
                End If
                If shnnam = Nothing Or shnnam = "" Then
                    MessageBox.Show(CStr(i + 1) & "行目の商品が入力されていません。" & vbCrLf & _
                                    "商品を入力するか行を削除して下さい。", "確認")
                    fp_list.Select()
                    fps_list.SetActiveCell(i, 0)
                    Exit Sub
                End If
                cnt += 1
            End If
        Next
        ' Reached when rows exist but none is checked.
        If cnt = 0 Then
            MessageBox.Show("印刷の対象となるデータがありません。")
            Exit Sub
        End If

        '帳票印刷条件が設定されていない時は、終了
        Dim joken As New cls.Cls_PrintJoken

        ' The dialog edits joken; ib_rt False means the user cancelled.
        Dim pfrm As New Frm_V3_PrintJoken
        pfrm.joken = joken
        pfrm.ShowDialog()
        If pfrm.ib_rt = False Then
            Exit Sub
        End If
        joken = pfrm.joken
        pfrm.Dispose()

        ' For these DenType ranges every checked row must pass ue_ZipCheck before anything is
        ' written.
        Select Case joken.DenType
            Case 143 To 145, 148 To 157
                If ue_ZipCheck(joken.DenType) = False Then Exit Sub
        End Select

        'B2データ情報設定
        Dim kuro_utiwake As Boolean = False
        ' For DenType 146–147 and 158–168, the column 4 print counts of the checked rows are
        ' summed under the DenType key; DenType is the same for all rows, so the table holds one
        ' entry. Example: counts 2 and 3 give {DenType: 5}, which CheckYpriPrint receives.
        Dim kuro_tuumon As New Hashtable
        For j As Integer = 0 To fps_list.RowCount - 1

            '選択された行のチェック
            If Convert.ToBoolean(fps_list.Cells(j, 3).Value) = True Then
                Select Case joken.DenType
                    Case 146 To 147, 158 To 168
                        ' The print count goes through BlankCheckValue and a string before the
                        ' implicit conversion to Long.
                        Dim tuumon_no As Long = BlankCheckValue(fps_list.Cells(j, 4).Value, TypeS.Num).ToString
                        If kuro_tuumon.ContainsKey(joken.DenType) Then
                            kuro_tuumon(joken.DenType) = kuro_tuumon(joken.DenType) + tuumon_no
                        Else
                            kuro_tuumon.Add(joken.DenType, tuumon_no)
                        End If
                        kuro_utiwake = True
                End Select

                Select Case joken.DenType
                    ' For DenType 148–150 each checked row's total (quantity in column 7 × unit
                    ' price in column 13; the other three terms stay 0) must lie between 1 and
                    ' 300000 inclusive. Example: 3 × 1200 = 3600 passes, quantity 0 fails, 2 ×
                    ' 150000 = 300000 passes. A conversion error counts as 0 and so fails.
                    Case 148 To 150
                        Dim soryo As Long = 0
                        Dim syoutiari As Long = 0
                        Dim ryosyuall As Long = 0
                        Dim fuyo_soryo As Long = 0
                        Try
                            syoutiari = System.Convert.ToInt64(CDec(BlankCheckValue(fps_list.Cells(j, 7).Value, TypeS.Num)) * _
                                                               CDec(BlankCheckValue(fps_list.Cells(j, 13).Value, TypeS.Num)))
                        Catch ex As Exception
                            syoutiari = 0
                        End Try

                        If soryo + syoutiari + ryosyuall + fuyo_soryo <= 0 Then
                            MessageBox.Show((j + 1).ToString & "行目の合計金額が0円以下です。" & vbCrLf & _
                                            "コレクトの伝票は、1円以上であることが必要です。")
                            Exit Sub
                        End If

                        If soryo + syoutiari + ryosyuall + fuyo_soryo > 300000 Then
                            MessageBox.Show((j + 1).ToString & "行目の合計金額が30万円を超えています。" & vbCrLf & _
                                            "コレクトの伝票は、30万円以下であることが必要です。")
                            Exit Sub
                        End If
                End Select

            End If

        Next

        ' CheckYpriPrint runs before any table is changed, so refusing here leaves everything as
        ' it was.
        If kuro_utiwake Then
            Dim ocls As New DrataVio.Cls_sollatecdentoiawase
            If ocls.CheckYpriPrint(ClsGloval.gs_company, kuro_tuumon) = False Then
                ocls.Dispose()
                Exit Sub
            End If
            ocls.Dispose()
        End If

        Dim selectSql As String = ""

        '小口データの初期化
        selectSql = "DELETE FROM PrintKoguti Where UserName = SYSTEM_USER"
        If MySqlDelete(selectSql, True) = False Then
            MessageBox.Show("小口データの初期化に失敗しました。")
            Exit Sub
        End If

        'B2データの初期化
        selectSql = "DELETE FROM KronekoB2 Where UserName = SYSTEM_USER"
        If MySqlDelete(selectSql, True) = False Then
            MessageBox.Show("B2データの初期化に失敗しました。")
            Exit Sub
        End If

        Dim con As New System.Data.OleDb.OleDbConnection
        If Not MSSSqlConnect(con, True) Then
            Exit Sub
        End If

        'トランザクションの設定
        Try
            con.Open()
        Catch ex As Exception
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        ' One transaction covers every header, detail and billing write made by SetTyumonData.
        Dim tx As OleDb.OleDbTransaction = con.BeginTransaction                         'トランザクション設定
        Try
            '注文書履歴関連テーブルの更新処理（明細テーブル含む）
            If SetTyumonData(joken, con, tx) = False Then                               'データ更新に失敗した場合
                ' The Finally block below still runs after this Exit Sub.
                tx.Rollback()
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                Exit Sub
            End If
            tx.Commit()

        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()                                                             'クローズ
                con.Dispose()                                                           'オブジェクトの解放
            End If
        End Try

        'クロネコヤマトB2処理
        Dim b2module = New DrataVio.StartModule
        b2module.start("", ClsGloval, False, joken.PreviewFlg)
        b2module.Dispose()

        '小口印刷
        Dim koguticl = New KogutiPrint.StartModule
        koguticl.start("108", ClsGloval)
        koguticl.Dispose()

        'UPDATE処理完了時
        sWaitTime(1000, "完了しました")

    End Sub

    'データセット
    Private Function SetTyumonData(ByVal j As cls.Cls_PrintJoken, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean

        ' Builds one order header for the requester and one detail per checked row, saves them
        ' only when j.RirekiFlg is set, prints each row through PrintDenpyo, and finally updates
        ' the billed amount. Any False makes ue_print roll back the whole transaction.
        Dim strbuy As New cls.str_buy
        ' One timestamp is used for both the created and the updated time.
        Dim Run_time As String = System.DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

        '請求制度のある・なし
        Dim setting_value As String = ""
        ' Settings: a blank ini value means "1", and when the billing unit is off the value is
        ' forced to "1". Only "0" marks the order as billed and paid today. Example: ini "0" with
        ' Seikyu True gives paid today; ini "0" with Seikyu False gives unbilled.
        GetIniFile("TYUMONSYO", "seikyu_print", setting_value)
        If setting_value = "" Or setting_value = Nothing Then setting_value = "1"
        If ClsGloval.ClsUnit.Seikyu = False Then setting_value = "1"
        If setting_value = "0" Then
            '請求書発行なし
            strbuy.seikyu_print_flg = "1"                                               '請求済み
            strbuy.seikyu_print_dt = Nothing                                            '請求書
            strbuy.seikyu_reg_dt = Nothing                                              '請求書
            strbuy.seikyu_no = Nothing                                                  '請求書
            strbuy.seikyu_taisyo_flg = "0"                                              '請求対象
            strbuy.snyukindt = DateTime.Today.ToString("yyyy/MM/dd")                    '入金日
            strbuy.nyukin_kakutei_flg = "1"                                             '入金済み
            strbuy.nyukin_cd = ClsGloval.gs_nyukin                                      '入金種類
        Else
            '請求書発行
            strbuy.seikyu_print_flg = "0"                                               '未請求
            strbuy.seikyu_print_dt = Nothing                                            '請求書
            strbuy.seikyu_reg_dt = Nothing                                              '請求書
            strbuy.seikyu_no = Nothing                                                  '請求書
            strbuy.seikyu_taisyo_flg = "1"                                              '請求対象
            strbuy.snyukindt = Nothing                                                  '入金日
        End If

        '顧客情報の取得
        Dim ocust As New cls.Cls_customer
        Dim cusid As Long = 0
        '依頼主の情報に切り替え
        cusid = IraiId
        '依頼主の情報を取得
        If ocust.SearchKeyCustomer(cusid, ClsGloval.gs_company, con, tx) = False Then                 '顧客マスタ取得
            ocust.Dispose()
            Return False
        End If

        Dim otyumon As New cls.Cls_Tyumon
        '発注情報のセット
        strbuy.Denno = Nothing
        strbuy.den_toroku_dt = DateTime.Today.ToString("yyyy/MM/dd")                        '登録日
        strbuy.company_cd = ClsGloval.gs_company                                            '会社コード
        strbuy.Customer_id = IraiId.ToString
        strbuy.Customer_name = ocust.Cname                                                  '顧客名
        strbuy.Customer_kana = ocust.Ckana                                                  '顧客名カナ
        strbuy.Customer_zip = ocust.Czip                                                    '郵便番号
        strbuy.Customer_add1 = ocust.Cadd1                                                  '住所１
        strbuy.Customer_add2 = ocust.Cadd2                                                  '住所２
        strbuy.Customer_add3 = ocust.Cadd3                                                  '住所３
        strbuy.Customer_tel = ocust.Ctel                                                    '電話番号
        strbuy.Customer_tel2 = ocust.Ctel2                                                  '電話番号２
        strbuy.Customer_fax = ocust.Cfax                                                    'FAX番号
        strbuy.Customer_keitai = ocust.Ckeitai                                              '携帯番号
        strbuy.Customer_email = ocust.Cemail                                                'Email
        strbuy.Customer_nyukin = ocust.Cnyukin                                              '入金方法
        strbuy.Customer_hurikomi = ocust.Churikomi                                          '振込先
        strbuy.Customer_tyukai = ocust.Ctyukai                                              '仲介会社
        ' Payment code "001" gives status "1"; every other code, blank included, gives "2".
        If ocust.Cnyukin = "001" Then                                                        '入金区分
            strbuy.Nyukin_Status = "1"                                                      '後日入金
        Else
            '後日入金以外は当日入金
            strbuy.Nyukin_Status = "2"
        End If
        strbuy.Customer_name2 = ocust.Cname2                                                  '屋号
        strbuy.Customer_koza = ""                                                           '口座情報
        strbuy.seikyu_cd = IraiId.ToString                                                  '請求先(請求グルーピングコード)
        strbuy.keisyo = ocust.Ckeisyo                                                       '敬称
        strbuy.nyukin_dt = Nothing                                                          '入金日
        strbuy.print_flg = "0"                                                              '印刷済みフラグ
        strbuy.entry_kbn = "1"                                                              '入力区分
        strbuy.biko = ""                                                                    '備考

        strbuy.tyui_flg = "0"                                                               '注意フラグ
        strbuy.toroku_dt = Run_time                                                         '登録日時
        strbuy.koshin_dt = Run_time                                                         '更新日時
        '-----------------------------------------------------------------------------------
        '伝票ヘッダーの登録

        '履歴保持する時のみ、TBL作成
        If j.RirekiFlg Then
            If otyumon.CreateTyumonHeader(strbuy, con, tx, Nothing) = False Then
                otyumon.Dispose()
                ocust.Dispose()
                Return False
            End If
        End If
        '選択されている行数で繰返し
        Dim ktr As Integer = 1
        Dim denping As Integer = 0
        Dim sum_amount As Decimal = 0
        For denping = 0 To fps_list.RowCount - 1

            '選択された行の伝票登録処理
            'チェックされていないと処理を実施しない
            If fps_list.Cells(denping, 3).Value = True Then
                'チェックされていると明細処理を実行
                Dim syodenping As Integer = denping

                '届け先コード
                Dim todoke_id As Long = fps_list.Cells(syodenping, 11).Value

                Dim ktm As New cls.Cls_customer
                '届け先情報を取得
                If ktm.SearchKeyCustomer(todoke_id, ClsGloval.gs_company, con, tx) = False Then
                    otyumon.Dispose()
                    ocust.Dispose()
                    ktm.Dispose()
                    Return False
                End If

                '伝票明細情報のセット
                Dim strbuydtl As New cls.str_buydetail

                strbuydtl.row_no = ktr.ToString                                                         '行ナンバー
                strbuydtl.sort_no = ktr.ToString                                                        '順番
                strbuydtl.company_cd = ClsGloval.gs_company                                             '会社コード
                strbuydtl.Customer_id = todoke_id.ToString                                              '顧客ID
                strbuydtl.Customer_name = ktm.Cname                                                     '顧客名
                strbuydtl.Customer_kana = ktm.Ckana                                                     '顧客名カナ
                strbuydtl.Customer_zip = ktm.Czip                                                       '郵便番号
                strbuydtl.Customer_add1 = ktm.Cadd1                                                     '住所１
                strbuydtl.Customer_add2 = ktm.Cadd2                                                     '住所２
                strbuydtl.Customer_add3 = ktm.Cadd3                                                     '住所３
                strbuydtl.Customer_tel = ktm.Ctel                                                       '電話番号
                strbuydtl.Customer_tel2 = ktm.Ctel2                                                     '電話番号２
                strbuydtl.Customer_fax = ktm.Cfax                                                       'FAX番号
                strbuydtl.Customer_email = ktm.Cemail                                                   'Email
                strbuydtl.Customer_name2 = ktm.Cname2                                                   '屋号
                strbuydtl.keisyo = ktm.Ckeisyo                                                          '敬称
                strbuydtl.dentype = j.DenType                                                           '伝票タイプ
                strbuydtl.kibo_hi = Nothing                                                             '配達希望日
                strbuydtl.kibo_jikan = ""                                                               '配達希望時間帯
                strbuydtl.print_flg = "1"                                                               '印刷完了フラグ
                ' Print count from column 4, default 1.
                strbuydtl.print_su = BlankCheckValue(fps_list.Cells(syodenping, 4).Value, TypeS.Num).ToString    '印刷枚数
                strbuydtl.nosi = Nothing                                                                '熨斗情報
                strbuydtl.nosiprn = "0"                                                                 '熨斗印刷
                strbuydtl.tekiyo_cd = BlankCheckValue(fps_list.Cells(syodenping, 8).Value, TypeS.Str).ToString      '摘要コード
                ' DenType "999" ships today; otherwise with gs_autohasou the ship date is today
                ' plus gl_relativeday (1 gives tomorrow), and without it there is no ship date.
                If strbuydtl.dentype = "999" Then                                                       '当日発送の場合
                    ' 当日発送の時には、発送日と作成日を同一にする
                    strbuydtl.hasou_dt = Today.ToString("yyyy/MM/dd")
                Else
                    If ClsGloval.gs_autohasou Then
                        strbuydtl.hasou_dt = DateTime.Today.AddDays(ClsGloval.gl_relativeday) '発送日
                    Else
                        strbuydtl.hasou_dt = Nothing
                    End If
                End If

                strbuydtl.hasou_kaisu = "1"                                                             '配送回数
                strbuydtl.haitatsu_kibo_dt = Nothing                                                    '配送希望日
                strbuydtl.coolsoryo = "0"                                                               'クール指定
                strbuydtl.KogutiDentype = j.DenKoguti                                                   '小口伝票タイプ
                '小口伝票が無い時は、印刷数をゼロにする

                If strbuydtl.KogutiDentype = Nothing OrElse strbuydtl.KogutiDentype = "" Then           '小口の伝票タイプがない時
                    strbuydtl.print_su_koguti = "0"                                                     '印刷枚数(小口)
                Else
                    '小口印刷の設定によって、小口印刷枚数を設定
                    Select Case j.KogutiPrint
                        Case cls.Cls_PrintJoken.Koguti.OkuriKogutiBoth                                           '「前回」が選択されている時
                            If strbuydtl.KogutiDentype = "108" AndAlso strbuydtl.print_su = "1" Then           '小口の伝票タイプがASデータの時
                                strbuydtl.print_su_koguti = "2"                                         '印刷枚数(小口)
                                If j.V3KogutiMaisu = 0 Then
                                    strbuydtl.print_su_koguti = "2"                                     '印刷枚数(小口)
                                Else
                                    strbuydtl.print_su_koguti = j.V3KogutiMaisu                         '印刷枚数(小口)
                                End If
                            Else
                                If j.V3KogutiMaisu = 0 Then
                                    strbuydtl.print_su_koguti = strbuydtl.print_su                     '印刷枚数(小口)
                                Else
                                    strbuydtl.print_su_koguti = j.V3KogutiMaisu
                                End If
                            End If
                        Case Else
                            strbuydtl.print_su_koguti = "0"                                             '印刷枚数(小口)
                    End Select
                End If
                strbuydtl.print_dt = Today.ToString("yyyy/MM/dd")                                       '印刷日時
                ' ue_print already required a product code in column 12 for every checked row.
                strbuydtl.syohin_id1 = fps_list.Cells(syodenping, 12).Value.ToString             '商品コード1
                strbuydtl.syohin_name1 = BlankCheckValue(fps_list.Cells(syodenping, 5).Value, TypeS.Str)     '商品名1
                strbuydtl.Syohin_su1 = BlankCheckValue(fps_list.Cells(syodenping, 7).Value, TypeS.Num)  '商品数量1
                strbuydtl.Syohin_tanka1 = BlankCheckValue(fps_list.Cells(syodenping, 13).Value, TypeS.Num)    '商品単価1
                '商品金額 = 商品数量 * 商品単価
                Dim syohin_amount As Decimal = 0
                Try
                    syohin_amount = CDec(BlankCheckValue(fps_list.Cells(syodenping, 7).Value, TypeS.Num)) * _
                                    CDec(BlankCheckValue(fps_list.Cells(syodenping, 13).Value, TypeS.Num))
                Catch ex As Exception
                    syohin_amount = 0
                End Try
                strbuydtl.Syohin_amount1 = syohin_amount.ToString                                            '商品金額1
                strbuydtl.syo_flg1 = fps_list.Cells(syodenping, 14).Value.ToString         '単価あり・なしフラグ1

                ' Product slots 2 and 3 stay empty; PrintDenpyo still looks them up, and their
                ' print_flg then decides what is printed.
                strbuydtl.syohin_id2 = ""                                                                   '商品コード2
                strbuydtl.syohin_name2 = ""                                                                 '商品名2
                strbuydtl.Syohin_su2 = "0"                                                                  '商品数量2
                strbuydtl.Syohin_tanka2 = "0"                                                               '商品単価2
                strbuydtl.Syohin_amount2 = "0"                                                              '商品金額2
                strbuydtl.syo_flg2 = "0"                                                                    '単価あり・なしフラグ2

                strbuydtl.syohin_id3 = ""                                                                   '商品コード3
                strbuydtl.syohin_name3 = ""                                                                 '商品名3
                strbuydtl.Syohin_su3 = "0"                                                                  '商品数量3
                strbuydtl.Syohin_tanka3 = "0"                                                               '商品単価3
                strbuydtl.Syohin_amount3 = "0"                                                              '商品金額3
                strbuydtl.syo_flg3 = "0"                                                                    '単価あり・なしフラグ3
                strbuydtl.Soryo = "0"                                                                       '送料

                Dim utiwakelst As New List(Of cls.buy_detail_utiwake)
                ' A blank kumiawase flag counts as "0", an ordinary product.
                Dim kumiawase_flg As String = CStr(fps_list.Cells(syodenping, 15).Value)
                If kumiawase_flg = Nothing OrElse kumiawase_flg = "" Then kumiawase_flg = "0"

                Dim ocls As New cls.Cls_cmnV3
                ' For a set product, the amount left in syohin_amount by GetSyohinUtiwake is
                ' multiplied by the quantity and the unit price is stored as "0". Example: 500
                ' with quantity 2 gives 1000.
                If kumiawase_flg = "1" Then
                    'セット商品の場合
                    '合計金額を設定
                    syohin_amount = 0
                    If ocls.GetSyohinUtiwake(strbuydtl.syohin_id1, strbuydtl.row_no, "1", utiwakelst, syohin_amount, ClsGloval.gs_company) = False Then
                        ocls.Dispose()
                        otyumon.Dispose()
                        ocust.Dispose()
                        ktm.Dispose()
                        Return False
                    End If

                    '数量を掛ける
                    syohin_amount = syohin_amount * CDec(BlankCheckValue(fps_list.Cells(syodenping, 7).Value, TypeS.Num))

                    strbuydtl.Syohin_amount1 = syohin_amount.ToString
                    strbuydtl.Syohin_tanka1 = "0"

                    Dim senick_index As Int64 = 0
                    '内訳レコード処理へ進む
                    ReDim strbuydtl.utiwake(utiwakelst.Count - 1)
                    For Each utiwakestr As cls.buy_detail_utiwake In utiwakelst
                        If utiwakestr Is Nothing Then Continue For

                        strbuydtl.utiwake(senick_index) = utiwakestr
                        senick_index = senick_index + 1
                    Next
                End If

                '履歴を残す時だけ登録
                If j.RirekiFlg = True Then
                    '伝票明細データの登録（商品別にレコードセット）
                    If otyumon.CreateTyumonDetail(strbuy, strbuydtl, con, tx, Nothing) = True Then
                        '伝票内訳データの登録（商品別にレコードセット）
                        If otyumon.CreateUtiwake(strbuydtl, strbuydtl.utiwake, con, tx) = False Then
                            ocls.Dispose()
                            otyumon.Dispose()
                            ocust.Dispose()
                            ktm.Dispose()
                            Return False
                        End If
                    Else
                        ocls.Dispose()
                        otyumon.Dispose()
                        ocust.Dispose()
                        ktm.Dispose()
                        Return False
                    End If
                End If

                ktr = ktr + 1

                ' Set products add their multiplied total; this sum is what seikyu_update
                ' receives.
                sum_amount = sum_amount + syohin_amount

                '帳票の印刷処理
                If PrintDenpyo(strbuy, strbuydtl, j, con, tx) = False Then
                    ocls.Dispose()
                    otyumon.Dispose()
                    ocust.Dispose()
                    ktm.Dispose()
                    Return False
                End If

                ktm.Dispose()
                ocls.Dispose()
            End If
        Next

        If j.RirekiFlg Then
            ' 請求額の更新
            If otyumon.seikyu_update(strbuy, sum_amount, con, tx) = False Then
                otyumon.Dispose()
                ocust.Dispose()
                Return False
            End If
        End If

        otyumon.Dispose()
        ocust.Dispose()

        Return True

    End Function

    ''' <summary>
    ''' Builds the destination (str1), sender (str2) and product/date (str3) print data from the
    ''' saved header and detail, then calls f_get_print_exe once or twice depending on KogutiPrint;
    ''' any reply other than "ok" shows the message and returns False.
    ''' </summary>
    Public Shared Function PrintDenpyo(ByVal buy As cls.str_buy, ByVal buydetail As cls.str_buydetail, ByVal joken As cls.Cls_PrintJoken, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean

        '印刷用レイアウト(住所等)
        Dim str1 As New print.str_print
        str1 = Nothing
        '印刷用レイアウト(依頼主情報)
        Dim str2 As New print.str_print
        str2 = Nothing

        '明細の届け先情報
        str1.address1 = buydetail.Customer_add1 & buydetail.Customer_add2
        str1.address2 = buydetail.Customer_add3
        str1.fax = buydetail.Customer_fax
        ' CustNoPrint decides whether the customer id is printed for the destination and the
        ' sender.
        If joken.CustNoPrint Then
            str1.id = buydetail.Customer_id
        Else
            str1.id = ""
        End If
        str1.kana = buydetail.Customer_kana
        str1.name1 = buydetail.Customer_name
        str1.tel = buydetail.Customer_tel
        str1.yagou = buydetail.Customer_name2
        str1.zip = buydetail.Customer_zip

        str1.Denno = buydetail.Denno
        str1.den_toroku_dt = buydetail.den_toroku_dt
        str1.row_no = buydetail.row_no

        '明細の依頼主情報
        str2.address1 = buy.Customer_add1 & buy.Customer_add2
        str2.address2 = buy.Customer_add3
        str2.fax = buy.Customer_fax
        If joken.CustNoPrint Then
            str2.id = buy.Customer_id
        Else
            str2.id = ""
        End If
        str2.kana = buy.Customer_kana
        str2.name1 = buy.Customer_name
        str2.tel = buy.Customer_tel
        str2.yagou = buy.Customer_name2
        str2.zip = buy.Customer_zip
        '伝票（配送伝票にのみ適用）

        '宅配時依頼主印字の場合は、自社名を印刷
        If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "iraiprittakuhai" & ".dll") Then
                Dim ocompany As New cls.Cls_company
                ocompany.SearchKey(ClsGloval.gs_company)
                str2.address1 = ocompany.company_add1
                str2.address2 = ocompany.company_add2
                str2.fax = ocompany.company_fax
                str2.id = ""
                str2.kana = ""
                str2.name1 = ocompany.daihyo_name
                str2.tel = ocompany.company_tel
                str2.yagou = ocompany.company_name
                str2.zip = ocompany.company_zip
                ocompany.Dispose()
            Else
                If buy.Customer_id = buydetail.Customer_id Then
                    Dim ocompany As New cls.Cls_company
                    ocompany.SearchKey(ClsGloval.gs_company)
                    str2.address1 = ocompany.company_add1
                    str2.address2 = ocompany.company_add2
                    str2.fax = ocompany.company_fax
                    str2.id = ""
                    str2.kana = ""
                    str2.name1 = ocompany.daihyo_name
                    str2.tel = ocompany.company_tel
                    str2.yagou = ocompany.company_name
                    str2.zip = ocompany.company_zip
                    ocompany.Dispose()

                End If
            End If
        ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "iraipritnone" & ".dll") Then
                str2.address1 = ""
                str2.address2 = ""
                str2.fax = ""
                str2.id = ""
                str2.kana = ""
                str2.name1 = ""
                str2.tel = ""
                str2.yagou = ""
                str2.zip = ""
            Else
                If buy.Customer_id = buydetail.Customer_id Then
                    str2.address1 = ""
                    str2.address2 = ""
                    str2.fax = ""
                    str2.id = ""
                    str2.kana = ""
                    str2.name1 = ""
                    str2.tel = ""
                    str2.yagou = ""
                    str2.zip = ""
                End If
            End If
        End If

        '明細情報(伝票共通)

        Dim str3 As New print.str_syohin_print
        str3 = Nothing

        Dim clssyo As New cls.Cls_syohin

        ' Each of the three product slots is looked up; print_flg 1 prints code, quantity and
        ' price, with okuri_print replacing the name when it is not blank; otherwise the slot is
        ' blank.
        clssyo.SearchKeySyohin(buydetail.syohin_id1, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
        '同梱品テーブルかフラグチェック
        If clssyo.print_flg = 1 Then
            '送り状
            ' 商品名
            If clssyo.okuri_print = "" Then
                str3.hinmei = buydetail.syohin_name1
            Else
                str3.hinmei = clssyo.okuri_print
            End If
            str3.syocd = buydetail.syohin_id1
            str3.suryo = buydetail.Syohin_su1
            str3.tanka = buydetail.Syohin_tanka1
        Else
            str3.hinmei = ""
            str3.syocd = ""
            str3.suryo = ""
            str3.tanka = ""
        End If

        ' A new Cls_syohin per slot keeps one lookup's values from carrying into the next.
        clssyo.Dispose()
        clssyo = New cls.Cls_syohin

        clssyo.SearchKeySyohin(buydetail.syohin_id2, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
        If clssyo.print_flg = 1 Then
            '商品コード
            str3.syocd2 = buydetail.syohin_id2
            ' 商品名
            If clssyo.okuri_print = "" Then
                str3.hinmei2 = buydetail.syohin_name2
            Else
                str3.hinmei2 = clssyo.okuri_print
            End If
            str3.suryo2 = buydetail.Syohin_su2
            str3.tanka2 = buydetail.Syohin_tanka2
        Else
            str3.syocd2 = ""
            str3.hinmei2 = ""
            str3.suryo2 = ""
            str3.tanka2 = ""
        End If

        clssyo.Dispose()
        clssyo = New cls.Cls_syohin

        clssyo.SearchKeySyohin(buydetail.syohin_id3, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
        If clssyo.print_flg = 1 Then
            str3.syocd3 = buydetail.syohin_id3
            ' 商品名
            If clssyo.okuri_print = "" Then
                str3.hinmei3 = buydetail.syohin_name3
            Else
                str3.hinmei3 = clssyo.okuri_print
            End If
            str3.suryo3 = buydetail.Syohin_su3
            str3.tanka3 = buydetail.Syohin_tanka3
        Else
            str3.syocd3 = ""
            str3.hinmei3 = ""
            str3.suryo3 = ""
            str3.tanka3 = ""
        End If
        clssyo.Dispose()

        '受付日設定
        If joken.UketukeNonPrint = True Then                 '受付日印字   無の場合は全項目を空白にする
            str3.ukeyy = ""
            str3.ukemm = ""
            str3.ukedd = ""
        Else
            If joken.UketukeSitei Then                           '受付日印字
                str3.ukeyy = joken.UketukeYear                      '受付日付年
                str3.ukemm = joken.UketukeMonth                     '受付日付月
                str3.ukedd = joken.UketukeDay                       '受付日付日
            Else
                str3.ukeyy = Convert.ToDateTime(buy.den_toroku_dt).Year.ToString("0000")           '受付日付年
                str3.ukemm = Convert.ToDateTime(buy.den_toroku_dt).Month.ToString("00")            '受付日付月
                str3.ukedd = Convert.ToDateTime(buy.den_toroku_dt).Day.ToString("00")              '受付日付日
            End If
        End If

        str3.juryo = ""
        str3.kikaku = ""
        str3.lcd = ""

        '摘要印字
        If joken.TekiyoPrint Then         '摘要印字     有の場合は「摘要コード」を印字
            str3.memo = buydetail.tekiyo_cd
        Else
            str3.memo = ""
        End If

        str3.rcd = ""
        str3.kiboyotei_time = buydetail.kibo_jikan


        '送料印刷
        If joken.SoryoNonPrint = True Then
            str3.soryo = ""
        Else
            str3.soryo = buydetail.Soryo
        End If

        '伝票番印字
        If joken.DennoNonPrint = True Then               '無の場合は管理番号を空白にする
            str3.denban = ""
        Else
            ' Example: Denno "1234" with sort_no "2" prints "1234-2".
            str3.denban = buydetail.Denno & "-" & buydetail.sort_no
        End If

        '熨斗が有りの時に熨斗名を印刷
        If joken.NoshiPrint Then
            str3.nosi = buydetail.noshi_name
        Else
            str3.nosi = ""
        End If

        '発送希望日印字
        If joken.HaitatuNonPrint = True Then                 '無の時は、伝票発行日に発送予定日
        Else
            If buydetail.haitatsu_kibo_dt Is Nothing Then                                    '発送希望日
                '発送希望日を設定しない場合
            Else
                '発送希望日を設定している場合
                str3.hasoubi = Convert.ToDateTime(buydetail.haitatsu_kibo_dt)
            End If
        End If

        ' With gs_autohasou the ship date is today plus gl_relativeday.
        If ClsGloval.gs_autohasou Then
            str3.hasoudt = DateTime.Today.AddDays(ClsGloval.gl_relativeday)                                    '作成日の設定調整値を適用
        End If

        ' With gs_autohasou_uke and a given reception date, the ship date becomes that date plus
        ' gl_relativeday and replaces the value above; a date that cannot be parsed keeps the
        ' earlier value.
        If ClsGloval.gs_autohasou_uke Then
            '発送日が作成日の設定調整値で、受付日が指定されているとき
            If joken.UketukeSitei Then
                Try
                    str3.hasoudt = Date.Parse(str3.ukeyy & "/" & str3.ukemm & "/" & str3.ukedd).AddDays(ClsGloval.gl_relativeday)
                Catch ex As Exception
                End Try
            End If
        End If

        ' OkuriOnly makes one call with dentype. KogutiOnly first sets suryo to print_su as a
        ' whole number. OkuriKogutiBoth prints the main slip, then, if a koguti type is set, a
        ' second slip with suryo = koguti count + print_su. Example: print_su 1 and koguti 2 give
        ' suryo "3" and a count of 2. Any other mode prints nothing and returns True.
        Select Case joken.KogutiPrint
            Case cls.Cls_PrintJoken.Koguti.OkuriOnly                                             '「なし」が選択されている時
                Dim msgstring As String = ""
                msgstring = f_get_print_exe(buydetail.dentype, str1, str2, str3, Convert.ToDecimal(buydetail.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, con, tx)
                If msgstring <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & msgstring)
                    Return False
                End If
            Case cls.Cls_PrintJoken.Koguti.KogutiOnly                                             '「都度」が選択されている時
                str3.suryo = Convert.ToInt64(buydetail.print_su).ToString

                Dim msgstring As String = ""
                msgstring = f_get_print_exe(buydetail.dentype, str1, str2, str3, Convert.ToDecimal(buydetail.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, con, tx)
                If msgstring <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & msgstring)
                    Return False
                End If
            Case cls.Cls_PrintJoken.Koguti.OkuriKogutiBoth                                         '「前回」が選択されている時
                Dim msgstring As String = ""
                msgstring = f_get_print_exe(buydetail.dentype, str1, str2, str3, Convert.ToDecimal(buydetail.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, con, tx)
                If msgstring <> "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & msgstring)
                    Return False
                End If
                '小口の設定があるとき
                If buydetail.KogutiDentype <> "" Then
                    str3.suryo = (Convert.ToInt64(buydetail.print_su_koguti) + Convert.ToInt64(buydetail.print_su)).ToString
                    msgstring = ""
                    msgstring = f_get_print_exe(buydetail.KogutiDentype, str1, str2, str3, Convert.ToDecimal(buydetail.print_su_koguti), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, con, tx)
                    If msgstring <> "ok" Then
                        MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & msgstring)
                        Return False
                    End If
                End If
        End Select

        Return True

    End Function

#End Region

#Region "ボタンイベント"
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_detail_delete()
    End Sub

    Private Sub cb_add_Click(sender As Object, e As EventArgs) Handles cb_add.Click
        ue_detail_add(kihon.EnumRowStatus.NewRow)
    End Sub

    Private Sub cb_edit_Click(sender As Object, e As EventArgs) Handles cb_edit.Click
        ue_detail_add(kihon.EnumRowStatus.ModifyRow)
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    ''' <summary>
    ''' The label shows the next action: the first click checks every row and changes the label to
    ''' "全てオフ".
    ''' </summary>
    Private Sub cb_printflg_Click(sender As Object, e As EventArgs) Handles cb_printflg.Click

        'ボタンの名称を切り替える
        If PrintFlg = True Then
            cb_printflg.Text = "全てオン"
            PrintFlg = False
        Else
            cb_printflg.Text = "全てオフ"
            PrintFlg = True
        End If

        '印刷フラグを設定
        SetPrintFlg(PrintFlg)

    End Sub
#End Region

#Region "Fpspread関連"

    '入力キー使用不能
    Private Sub EnterKeyOff()

        ' Enter is mapped to no action while the grid or its editor has focus, so the grid's own
        ' Enter movement is off and fp_list_KeyDown decides where Enter goes.
        Dim InputMap As New FarPoint.Win.Spread.InputMap

        '入力マップの割当設定
        InputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        InputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    'ボタン押下イベント
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' A shift-click on a column 3 checkbox checks every row between the anchor and the clicked
        ' row, both included, in either direction. Example: anchor 2, shift-click 6 checks rows 2
        ' to 6. A range click never unchecks a row.
        Select Case e.Column
            Case 3
                'print flg check
                ' shift key down ?
                If ((Control.ModifierKeys And Keys.Shift) = Keys.Shift) Then

                    If il_lastclickedrow > e.Row Then

                        For index As Long = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(index, 3).Value = True
                        Next

                    Else
                        For index As Long = il_lastclickedrow To e.Row Step 1
                            fps_list.Cells(index, 3).Value = True
                        Next

                    End If
                End If

                If fps_list.Cells(e.Row, 3).Value Then
                    il_lastclickedrow = e.Row
                End If

            ' Column 6 opens the product lookup for its row; selectrow tells Select_Syohin where
            ' to write the chosen product.
            Case 6
                Dim dosyohincd As String = fps_list.Cells(e.Row, 12).Value
                selectrow = e.Row
                Dim frm As New PremiumCmnForm.Frm_lookup_syohin
                frm.SetValue(ClsGloval)
                frm.is_cd = dosyohincd
                AddHandler frm.Click_Syohin, AddressOf Select_Syohin
                frm.ShowDialog()
        End Select

    End Sub
    'エンターキーを通常の動きに戻す処理
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        'enterキー以外は処理しない
        Select Case e.KeyData
            ' Enter moves one column right, jumps from column 5 (name) to 7 (quantity), and wraps
            ' from column_maxNo to column 3 of the next row. On the last row's last column it
            ' stays put. Example: row 2, column 8 goes to row 3, column 3. If the new cell is
            ' locked, the method runs again from there, so a locked name cell in column 5 is
            ' passed over to column 7.
            Case Keys.Enter
                '入力を終了する
                fp_list.EditMode = False

                'キーの上下関係から行の増減と移動先の列を捜査する
                Dim RowIndex As Integer = fps_list.ActiveRowIndex           '初期行設定
                Dim ColumnIndex As Integer = fps_list.ActiveColumnIndex     '初期列設定
                If RowIndex = fps_list.RowCount - 1 And ColumnIndex = column_maxNo Then
                    'Do Nothing
                ElseIf ColumnIndex = column_maxNo Then
                    RowIndex += 1                                           '行位置をカウントアップ
                    ColumnIndex = 3                                         '列位置を初期位置へ設定
                ElseIf ColumnIndex = 5 Then                                 'Enter の桁移動を、商品の時に数量にする
                    ColumnIndex = 7                                         '本処理
                Else
                    ColumnIndex += 1                                        '列位置をカウントアップ
                End If
                fps_list.SetActiveCell(RowIndex, ColumnIndex)

                If fps_list.Cells(RowIndex, ColumnIndex).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Pairs with EditModeOn: the editor's KeyDown handler is only attached while a cell is being
    ''' edited.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        'イベントの解除
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ''' <summary>
    ''' Enter pressed inside the cell editor follows the same rules as in the grid; the IME is off
    ''' for the numeric columns 4 and 7 and set to Hiragana for name and tekiyo.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        'イベントの設定
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        Dim shtSheet As FarPoint.Win.Spread.SheetView
        shtSheet = fp_list.ActiveSheet

        '行・列位置による入力制限
        Select Case shtSheet.ActiveColumnIndex
            Case 4, 7
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case 5, 8
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Hiragana

        End Select

        shtSheet = Nothing
    End Sub

    ''' <summary>
    ''' Ctrl plus right-click on a column header shows the column menu (not before
    ''' ColumnConditionSet set tags); a row-header click selects the row's columns 0 to 10 and shows
    ''' the priority balloon when column 16 is not empty; any other click makes the row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.ColumnHeader Then
            If tags Is Nothing Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown Then
                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    cms_header.Show(fp_list, New System.Drawing.Point(e.X, e.Y))
                End If
            End If
        ElseIf e.RowHeader Then
            fps_list.ActiveRowIndex = e.Row
            fps_list.AddSelection(e.Row, 0, 1, 11)

            If fps_list.Cells(e.Row, 16).Value <> "" Then
                ShowBalloonTip(e.Row)
            End If
        Else
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub

    '商品コードに対する処理_商品コード選択画面からの戻り及び手入力時
    Private Sub Select_Syohin(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        ' Writes the chosen product into selectrow; the name stays editable only when is_syoflg is
        ' "1", and focus then goes to the name, otherwise to the quantity.
        fps_list.Cells(Me.selectrow, 12).Value = syohincd
        fps_list.Cells(Me.selectrow, 5).Value = syohinname
        fps_list.Cells(Me.selectrow, 13).Value = syohintanka
        fps_list.Cells(Me.selectrow, 14).Value = frm.is_syoflg
        fps_list.Cells(Me.selectrow, 15).Value = frm.is_kumiflg

        '単価：有り と設定している時　のみ商品名を修正可能
        If frm.is_syoflg = "1" Then
            fps_list.Cells(Me.selectrow, 5).Locked = False
            fps_list.SetActiveCell(Me.selectrow, 5)
        Else
            fps_list.Cells(Me.selectrow, 5).Locked = True
            fps_list.SetActiveCell(Me.selectrow, 7)
        End If

    End Sub

#End Region

#Region "初期設定"

    'すべての検索条件を設定
    Private Sub InitialSetup()
        ' ini searchflg "0" to "3" selects All, Kana, Name or Tel; a blank or any other value
        ' falls back to All. Setting Checked on a radio button that is not yet checked also raises
        ' its CheckedChanged handler.
        Dim setting_value As String = ""
        'ini解析(検索条件)
        GetIniFile("TYUMONSYO", "searchflg", setting_value)
        If setting_value = "" Or setting_value = Nothing Then setting_value = "0"
        Select Case setting_value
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

        ' Builds the product list with the priority filter and selects the product stored in
        ' ClsGloval.gs_syocd.
        GetSyohin(True)

        If ClsGloval.gs_suryo <> Nothing AndAlso ClsGloval.gs_suryo <> "" Then
            txt_suryo.Text = ClsGloval.gs_suryo
        End If

        GetTekiyo()

        '選択行の色設定
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'キー入力InputMap解除
        EnterKeyOff()

        'メモ2以降の列を非表示に
        For index As Integer = 10 To 19
            fps_list.Columns(index).Visible = False
        Next

        ' IraiName must already be set by the caller.
        lbl_irai_name.Text = IraiName

        '初期表示
        ue_query()

    End Sub

    ''' <summary>
    ''' yusen_flg True lists only products with yusen_flg '1'. Each item reads serchcd padded to 5
    ''' characters, a colon, then the name, so the name starts at character 7, which cb_ikkatu_Click
    ''' reads with Mid. The stored gs_syocd is selected; if the priority list lacks it, the list is
    ''' rebuilt once with all products, and if it is still missing the blank entry is selected.
    ''' </summary>
    Private Sub GetSyohin(Optional yusen_flg As Boolean = True)

        '初期設定
        Dim selectsql As String = ""
        Dim data As New DataSet

        selectsql = "SELECT syohin_cd, syohin_name, serchcd " & vbCrLf
        selectsql = selectsql & "FROM m_syohin WHERE company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf
        If yusen_flg Then
            selectsql = selectsql & "and yusen_flg = '1' " & vbCrLf
        End If
        selectsql = selectsql & "ORDER BY serchcd, syohin_cd" & vbCrLf

        If MySqlSelect(selectsql, data, True) = False Then
            Exit Sub
        End If

        ' Detached so that rebuilding the list and setting SelectedIndex do not fire
        ' lbx_syohin_SelectedIndexChanged.
        RemoveHandler lbx_syohin.SelectedIndexChanged, AddressOf lbx_syohin_SelectedIndexChanged

        SyohinList.Clear()
        lbx_syohin.Items.Clear()
        SyohinList.Add("")
        lbx_syohin.Items.Add("")
        If data.Tables(0).Rows.Count > 0 Then
            Dim dataRow As DataRow
            For Each dataRow In data.Tables(0).Rows
                SyohinList.Add(dataRow("syohin_cd").ToString)
                lbx_syohin.Items.Add(BlankCheckValue(dataRow("serchcd"), TypeS.Str).ToString.PadRight(5) & ":" & BlankCheckValue(dataRow("syohin_name"), TypeS.Str).ToString)
            Next
        End If

        If ClsGloval.gs_syocd <> Nothing AndAlso ClsGloval.gs_syocd <> "" Then
            If SyohinList.IndexOf(ClsGloval.gs_syocd) >= 0 Then
                lbx_syohin.SelectedIndex = SyohinList.IndexOf(ClsGloval.gs_syocd)
                lbl_syohin.Text = lbx_syohin.Text
            ElseIf yusen_flg Then
                GetSyohin(False)
                ' The inner call already attached the handler again; going on would attach it a
                ' second time.
                Exit Sub
            Else
                lbx_syohin.SelectedIndex = 0
            End If
        Else
            lbx_syohin.SelectedIndex = 0
        End If


        AddHandler lbx_syohin.SelectedIndexChanged, AddressOf lbx_syohin_SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Fills the column 8 combo with active tekiyo names in code order, after a leading blank; the
    ''' cell allows free text of up to 30 characters.
    ''' </summary>
    Private Sub GetTekiyo()
        Dim selectSql As String = ""

        '摘要マスタより摘要一覧を取得
        selectSql = "SELECT m_tekiyo.tekiyo_name FROM m_tekiyo "
        selectSql = selectSql & "WHERE ( m_tekiyo.company_cd = '" & ClsGloval.gs_company & "' ) AND "
        selectSql = selectSql & "( m_tekiyo.use_flg = '1' ) ORDER BY m_tekiyo.tekiyo_cd"

        Dim data As New DataSet

        If MySqlSelect(selectSql, data, True) = False Then
            Exit Sub
        End If

        Dim lst As New ListBox
        ' ブランク追加
        lst.Items.Add("")
        Dim kihonid As Integer = 0

        If data.Tables(0).Rows.Count > 0 Then
            Dim dataRow As DataRow
            For Each dataRow In data.Tables(0).Rows
                lst.Items.Add(BlankCheckValue(dataRow("tekiyo_name"), TypeS.Str))
            Next
        End If

        Dim comboColumn As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        comboColumn.ListControl = lst
        comboColumn.ListWidth = 250
        comboColumn.Editable = True
        comboColumn.MaxLength = 30
        comboColumn.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
        fps_list.Columns(8).CellType = comboColumn

    End Sub

    '印刷フラグを全てon/off切り替える
    Private Sub SetPrintFlg(ByVal flg As Boolean)

        ' Sets column 3 of every row, whatever the search filter.
        For j As Integer = 0 To fps_list.RowCount - 1
            '全ての行に同じ印刷フラグを設定
            fps_list.Cells(j, 3).Value = flg
        Next

    End Sub


#End Region

#Region "ラジオボタン"

    ''' <summary>
    ''' Each radio handler acts only for the button that became checked, because the button being
    ''' unchecked raises the event as well.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then
            SearchKbn = EnumCustSearch.All
            RbCheckedChanged()
        End If

    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Tel
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Add
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged

        If DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Memo
            RbCheckedChanged()
        End If

    End Sub

    ''' <summary>
    ''' Clearing the text does not query, because empty text is ignored in txt_con_TextChanged. All
    ''' queries at once; the other modes show the box with a suitable IME and wait for typing, so
    ''' the grid keeps its previous rows until then.
    ''' </summary>
    Private Sub RbCheckedChanged()
        txt_con.Text = ""
        Select Case SearchKbn
            Case EnumCustSearch.All
                txt_con.Visible = False
                ue_query()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = System.Windows.Forms.ImeMode.Disable
                txt_con.Select()
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()
            Case EnumCustSearch.Add
                txt_con.Visible = True
                txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Memo
                txt_con.Visible = True
                txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
        End Select
    End Sub

#End Region

#Region "プラグインプロパティ"

    ''' <summary>
    ''' The plugin host reads and sets ClsGloval through these two members; SetValue must run before
    ''' the form loads.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen item's text to the label and closes the drop-down; GetSyohin detaches this
    ''' handler while it rebuilds the list.
    ''' </summary>
    Private Sub lbx_syohin_SelectedIndexChanged(sender As Object, e As EventArgs)
        Me.lbl_syohin.Text = Me.lbx_syohin.Text
        Me.cmb_syohin.DroppedDown = False
    End Sub

    ''' <summary>
    ''' Lists all products, not only the priority ones.
    ''' </summary>
    Private Sub cb_syo_search_Click(sender As Object, e As EventArgs) Handles cb_syo_search.Click
        GetSyohin(False)
    End Sub


#End Region

    Private Sub cmb_syohin_DropDownClosed(sender As Object, e As GrapeCity.Win.Common.DropDownClosedEventArgs) Handles cmb_syohin.DropDownClosed
        ' The chosen product code is stored globally before the list is rebuilt with the priority
        ' filter; GetSyohin falls back to all products when that code is not a priority product.
        ClsGloval.gs_syocd = SyohinList(Me.lbx_syohin.SelectedIndex)
        GetSyohin(True)
    End Sub

    Private Sub cmb_syohin_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb_syohin.KeyDown
        ' Enter moves from the product combo to the quantity box, and from there to the bulk-apply
        ' button.
        If e.KeyCode = Keys.Enter Then
            Me.txt_suryo.Select()
        End If
    End Sub

    Private Sub lbl_syohin_Click(sender As Object, e As EventArgs) Handles lbl_syohin.Click
        Me.cmb_syohin.DroppedDown = True
    End Sub

    Private Sub txt_suryo_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_suryo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cb_ikkatu.Select()
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen product and gs_suryo to every row, checked or not. The name is the label
    ''' text from character 7 onward, after the padded serchcd and colon; price, syo_flg and
    ''' kumiawase flag come from the product master and stay 0, "0", "0" when it is not found. With
    ''' no product code, the product columns are cleared.
    ''' </summary>
    Private Sub cb_ikkatu_Click(sender As Object, e As EventArgs) Handles cb_ikkatu.Click

        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If


        Dim hinmei As String = ""
        Dim tanka As Decimal = 0
        Dim syo_flg As String = "0"
        Dim kumi_flg As String = "0"
        If ClsGloval.gs_syocd = Nothing OrElse ClsGloval.gs_syocd = "" Then
            hinmei = ""
        Else
            hinmei = Mid(lbl_syohin.Text, 7)
            Dim ocls As New cls.Cls_syohin
            If ocls.SearchKeySyohin(ClsGloval.gs_syocd, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") Then
                tanka = ocls.syohintanka
                syo_flg = ocls.syoflg
                kumi_flg = ocls.kumiawase_flg
            End If
        End If

        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 5).Value = hinmei
            fps_list.Cells(i, 12).Value = ClsGloval.gs_syocd
            fps_list.Cells(i, 13).Value = tanka
            fps_list.Cells(i, 14).Value = syo_flg
            fps_list.Cells(i, 15).Value = kumi_flg

            If syo_flg = "1" Then
                fps_list.Cells(i, 5).Locked = False
            Else
                fps_list.Cells(i, 5).Locked = True
            End If

            fps_list.Cells(i, 7).Value = ClsGloval.gs_suryo
        Next

    End Sub

    Private Sub txt_suryo_Leave(sender As Object, e As EventArgs) Handles txt_suryo.Leave
        ' An empty box stores "0"; any other text is stored as it is and used by cb_ikkatu_Click
        ' and by InitialSetup when the form opens.
        If Me.txt_suryo.Text = "" Then
            ClsGloval.gs_suryo = "0"
        Else
            ClsGloval.gs_suryo = Me.txt_suryo.Text
        End If
    End Sub

    '依頼者
    Public Property IraiId As Long
        Get
            ' Read by ue_query, ue_predelete, ue_detail_add, ue_detail_add_after and
            ' SetTyumonData; it must be set before the form loads.
            Return IraiId_
        End Get
        Set(ByVal value As Long)
            IraiId_ = value
        End Set
    End Property

    '依頼主名
    Public Property IraiName As String
        Get
            Return IraiName_
        End Get
        Set(ByVal value As String)
            IraiName_ = value
        End Set
    End Property

    ''' <summary>
    ''' The caption comes from column 17, the text from column 18, and the background from the HTML
    ''' color in column 19, or the system tooltip color when that is empty. The tip is anchored to
    ''' the row's column 0 cell, shifted left by half that column's width. Example: a width of 200
    ''' moves it 100 pixels left.
    ''' </summary>
    Private Sub ShowBalloonTip(ByVal row As Integer)
        ' 吹き出しの作成
        Dim info As New GrapeCity.Win.Components.BalloonTipInformation()

        If bt_balloon Is Nothing Then bt_balloon = New GrapeCity.Win.Components.GcBalloonTip(Me.components)
        Dim bt As GrapeCity.Win.Components.GcBalloonTip = bt_balloon
        ' タイトルの設定（任意）
        info.Caption = fps_list.Cells(row, 17).Value
        ' メッセージの設定
        info.Text = fps_list.Cells(row, 18).Value

        If fps_list.Cells(row, 19).Value <> "" Then
            Try
                info.BackColor = Drawing.ColorTranslator.FromHtml(fps_list.Cells(row, 19).Value)
            Catch ex As Exception
            End Try

        Else
            info.BackColor = Drawing.SystemColors.Info
        End If

        Dim aw As Integer = fps_list.Columns(0).Width / 2
        Dim rect As Drawing.Rectangle = fp_list.GetCellRectangle(0, 0, row, 0)

        rect = New Drawing.Rectangle(rect.X - aw, rect.Y, rect.Width, rect.Height)

        bt.Show(fp_list, rect, GrapeCity.Win.Components.TipPosition.RightBottom, info)

    End Sub

End Class
