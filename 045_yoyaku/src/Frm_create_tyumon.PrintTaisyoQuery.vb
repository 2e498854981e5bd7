' Code for the order-form customer list grid and its distribution grid. InitialSetup resets the
' shared filter state in ClsGloval, locks and hides grid columns, and installs the priority combo
' columns through GetPriority. Rows come from the narrowing dialog through ue_query, or from a
' saved print-target list through PrintTaisyoQuery. The hidden list columns 22 to 24 carry the
' customer id, an edited flag and the keisyo value. The edit-mode handlers, ChangedCustomer and
' the bulk check buttons all read or write those columns, so their indexes must stay in step with
' the loaders.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports ExtensionMethod
Imports GrapeCity.Win.PlusPak.Calendar
Imports cmn
Imports cmn.modifySpread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports cls
Imports kihon
Imports season

Partial Public Class Frm_create_tyumon
    Inherits System.Windows.Forms.Form
    Implements If_plugin


    ''' <summary>
    ''' Pairs with fp_list_EditModeOn. It detaches the key handler that was attached for this edit,
    ''' then flags the row if one of the check columns changed while it was being edited.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        ' Without this removal, each edit would attach another handler to the editing control, and
        ' fp_list_KeyDown would run several times for one key press.
        RemoveHandler fp_list.EditingControl.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf fp_list_KeyDown)

        Dim v_spd As SheetView
        Dim ll_col As Integer


        v_spd = fp_list.ActiveSheet
        ll_col = v_spd.ActiveColumnIndex

        Select Case ll_col
            Case 0 To 3
                '編集前と相違がある場合状況区分変更
                If OriginalVal <> fps_list.Cells(v_spd.ActiveRowIndex, v_spd.ActiveColumnIndex).Value Then
                    ' Column 23 is hidden and is loaded as 0 by PrintTaisyoQuery, so a 1 here
                    ' marks a row the user edited after loading.
                    fps_list.Cells(v_spd.ActiveRowIndex, 23).Value = 1
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Attaches fp_list_KeyDown only while a cell is in edit mode. For columns 0 to 3 it also
    ''' stores the value before editing in OriginalVal, which EditModeOff compares against.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf fp_list_KeyDown)

        Dim v_spd As SheetView
        Dim ll_col As Integer


        v_spd = fp_list.ActiveSheet
        ll_col = v_spd.ActiveColumnIndex

        ' Keep this range equal to the one in fp_list_EditModeOff. Otherwise OriginalVal would be
        ' compared against a value saved from a different cell.
        Select Case ll_col
            Case 0 To 3
                '編集前の値保存
                OriginalVal = fps_list.Cells(v_spd.ActiveRowIndex, v_spd.ActiveColumnIndex).Value
        End Select


    End Sub

    ''' <summary>
    ''' Loads the priority codes and names for the current company and turns them into combo cell
    ''' types for list column 19 and distribution column 21.
    ''' </summary>
    Private Sub GetPriority()


        '優先度の検索
        Dim ds As New DataSet
        Dim SQLtxt As String
        SQLtxt = "Select priority_cd, priority_name From m_priority " & vbCrLf
        ' Doubling single quotes keeps a company code that contains a quote from ending the SQL
        ' literal early.
        SQLtxt = SQLtxt + "Where company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' " & vbCrLf
        SQLtxt = SQLtxt + "Order By priority_cd"


        ' If the query fails, nothing is added to the lists and neither column gets the combo cell
        ' type.
        If MySqlSelect(SQLtxt, ds, True) = False Then
            Exit Sub
        End If

        ' The leading empty code and name give each combo a blank first choice, so a customer with
        ' no priority can still be shown and selected.
        ListPriority.Add("")
        ListPriority_Name.Add("")

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In ds.Tables(0).Rows
                ListPriority.Add(BlankCheckValue(r("priority_cd"), TypeS.Str))
                ListPriority_Name.Add(BlankCheckValue(r("priority_name"), TypeS.Str))
            Next
        End If

        Dim c As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' With ItemData as the editor value, the cell stores the priority code while the list
        ' shows the name. The loaders can therefore write priority_cd straight into column 19.
        c.EditorValue = EditorValue.ItemData
        c.ItemData = ListPriority.ToArray
        c.Items = ListPriority_Name.ToArray

        c.ListWidth = 250 'コンボボックスの幅を広げる

        fps_list.Columns(19).CellType = c

        ' Each sheet gets its own cell type instance, built from the same two lists.
        Dim c1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        c1.EditorValue = EditorValue.ItemData
        c1.ItemData = ListPriority.ToArray
        c1.Items = ListPriority_Name.ToArray

        c1.ListWidth = 250 'コンボボックスの幅を広げる

        fps_hanpu.Columns(21).CellType = c1


    End Sub

    ''' <summary>
    ''' Resets the form inputs and the shared ClsGloval filter state, then formats both grids. It
    ''' must run before rows are loaded, because it sets the cell types and the hidden columns that
    ''' the loaders fill.
    ''' </summary>
    Private Sub InitialSetup()

        txt_tel.Text = ""
        dtp_nyukai.Text = Date.Today.ToString("yyyy/MM/dd")
        txt_meiboname.Text = ""

        ' GLoval変数初期化
        ClsGloval.rb_custkbn = "1"
        ClsGloval.gs_data = ""
        ClsGloval.dt_kbn = "0"
        ClsGloval.syo_kbn = "0"
        ClsGloval.ukes = Nothing
        ClsGloval.ukee = Nothing
        ClsGloval.kaisu = 0
        ClsGloval.kingaku = 0
        ClsGloval.beforyear = 0
        ClsGloval.gskbn = Nothing
        ClsGloval.syohin_cd.Clear()
        ClsGloval.hinsyu_cd.Clear()
        ClsGloval.cust_bunrui.Clear()
        ClsGloval.tag1 = "0"
        ClsGloval.tag2 = "0"
        ClsGloval.tag3 = "0"
        ClsGloval.gs_falmily = False
        ClsGloval.cust_bunrui2.Clear()

        '================================================
        '選択行に色を付ける

        '初期検索条件
        Dim svalue As String = "0"
        GetIniFile("TYUMONSYO", "searchflg", svalue)

        ' Maps the ini value to the default search condition. For example, searchflg "2" gives
        ' rb_joken "3". A missing key keeps "0", and any unexpected value falls back to "1".
        Select Case svalue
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

        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        fps_hanpu.SelectionStyle = SelectionStyles.SelectionColors
        fps_hanpu.SelectionBackColor = gs_selectbackcolor
        fps_hanpu.SelectionForeColor = gs_selectforecolor

        ''---------------------------------------------------------------------------------------------------
        'コンボとテキストボックスはキー入力を無効にする
        EnterKeyOff()
        EnterKeyOff2()

        Dim i As Integer

        ' Columns 5 to 21 hold customer data and are read-only. Columns 0 to 4 stay editable, and
        ' 0 to 3 are the ones whose changes the edit-mode handlers track.
        For i = 5 To 21
            fps_list.Columns(i).Locked = True
        Next

        ' These hidden columns hold the raw customer id, the edited flag and the keisyo value
        ' written by the loaders.
        fps_list.Columns(22).Visible = False
        fps_list.Columns(23).Visible = False
        fps_list.Columns(24).Visible = False

        fps_hanpu.ActiveColumnIndex = 0
        fps_hanpu.ActiveRowIndex = 0
        fps_hanpu.RowCount = 0

        ' The distribution grid follows the same pattern: columns 7 to 23 are locked and columns
        ' 24 to 26 are hidden.
        For i = 7 To 23
            fps_hanpu.Columns(i).Locked = True
        Next
        fps_hanpu.Columns(24).Visible = False
        fps_hanpu.Columns(25).Visible = False
        fps_hanpu.Columns(26).Visible = False

        '日付シングルカレンダー（ハンプは月のみ欲しい）
        Dim dtp_date As New DateTimeCellType()

        '日付設定
        dtp_date.DateDefault = Date.Today.Date

        fps_hanpu.Columns(1).CellType = dtp_date

        Dim dtp_date2 As New DateTimeCellType()

        '日付設定
        dtp_date2.DateDefault = Date.Today.Date

        fps_hanpu.Columns(3).CellType = dtp_date2

        ' This runs after the column setup, because it replaces the cell type of list column 19
        ' and distribution column 21 with the priority combo.
        GetPriority()

        lbl_total.Text = "0 件"
        lbl_nyukai.Text = "0 件"
        lbl_taikai.Text = "0 件"
    End Sub

    ''' <summary>
    ''' Sets every row's check in the column chosen by the radio buttons, then refreshes the
    ''' selection count.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click
        Dim id As Integer
        Dim ll_row As Integer

        ' tag1, tag2 and tag3 map to columns 0, 1 and 2. Any other choice targets column 3, which
        ' is the column SetSelectKensu counts.
        If rb_tag1.Checked Then
            id = 0
        ElseIf rb_tag2.Checked Then
            id = 1
        ElseIf rb_tag3.Checked Then
            id = 2
        Else
            id = 3
        End If
        ' Layout is suspended so that writing each row's cell does not redraw the grid once per
        ' row.
        fp_list.SuspendLayout()
        For ll_row = 0 To fps_list.RowCount - 1
            fps_list.Cells(ll_row, id).Value = True
        Next ll_row
        SetSelectKensu()
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Mirror of cb_on_Click that clears the chosen column instead of setting it.
    ''' </summary>
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        Dim id As Integer
        Dim ll_row As Integer

        If rb_tag1.Checked Then
            id = 0
        ElseIf rb_tag2.Checked Then
            id = 1
        ElseIf rb_tag3.Checked Then
            id = 2
        Else
            id = 3
        End If
        fp_list.SuspendLayout()

        For ll_row = 0 To fps_list.RowCount - 1
            fps_list.Cells(ll_row, id).Value = False
        Next ll_row
        SetSelectKensu()
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click

        ue_update()

    End Sub

    ''' <summary>
    ''' Counts the rows whose column 3 is checked and shows that count against the row total. For
    ''' example, 2 checked rows out of 5 display "2/5".
    ''' </summary>
    Private Sub SetSelectKensu()

        Dim il_cnt As Integer


        Dim ll_row As Integer
        il_cnt = 0
        For ll_row = 0 To fps_list.RowCount - 1
            ' The cell value is converted to Boolean, so an empty cell counts as unchecked.
            If fps_list.Cells(ll_row, 3).Value Then
                il_cnt = il_cnt + 1
            End If
        Next
        lbl_kensu.Text = il_cnt.ToString + "/" + fps_list.RowCount.ToString

    End Sub

    ''' <summary>
    ''' Opens the narrowing dialog with the current ClsGloval conditions and reruns the query only
    ''' when the user confirms with OK.
    ''' </summary>
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click

        Dim f_siborikomi_frm As Frm_siborikomi

        f_siborikomi_frm = New Frm_siborikomi
        f_siborikomi_frm.ParentFrm = EnumParentFrm.Tyumonsyo
        f_siborikomi_frm.CustEnabled = True
        f_siborikomi_frm.SetValue(ClsGloval)
        f_siborikomi_frm.ShowDialog()
        ' On cancel, is_addwhere and ClsGloval keep their earlier values and the grid is not
        ' reloaded.
        If f_siborikomi_frm.DialogResult <> Windows.Forms.DialogResult.OK Then
            f_siborikomi_frm.Dispose()
            Exit Sub
        End If
        ' The dialog's extra WHERE text and conditions are copied before disposal, because
        ' ue_query builds its search from these fields.
        is_addwhere = f_siborikomi_frm.is_addwhere
        ClsGloval = CType(f_siborikomi_frm.GetValue, Cls_GlovalValiable)
        f_siborikomi_frm.Dispose()
        ue_query()

    End Sub

    ''' <summary>
    ''' Reloads the customer master record for the row in selectrow and rewrites that row's display
    ''' columns and keisyo.
    ''' </summary>
    Private Sub ChangedCustomer()
        Dim ll_Customer_id As Long
        Dim cust As Cls_customer

        ' Column 22 holds the raw customer id written by the loader. The zero-padded text in
        ' column 21 is for display only.
        ll_Customer_id = CLng(fps_list.Cells(Me.selectrow, 22).Value)
        cust = New Cls_customer

        ' If the lookup fails, the row is left exactly as it was.
        If cust.SearchKeyCustomer(ll_Customer_id, ClsGloval.gs_company, Nothing, Nothing) Then
            fps_list.Cells(Me.selectrow, 5).Value = cust.Cname
            fps_list.Cells(Me.selectrow, 6).Value = cust.Cname2
            fps_list.Cells(Me.selectrow, 7).Value = cust.Ckana
            fps_list.Cells(Me.selectrow, 8).Value = cust.Czip
            fps_list.Cells(Me.selectrow, 9).Value = cust.Cadd1
            fps_list.Cells(Me.selectrow, 10).Value = cust.Cadd2
            fps_list.Cells(Me.selectrow, 11).Value = cust.Cadd3
            fps_list.Cells(Me.selectrow, 12).Value = cust.Ctel
            fps_list.Cells(Me.selectrow, 13).Value = cust.Cfax
            If cust.Csendflg = "1" Then
                fps_list.Cells(Me.selectrow, 14).Value = True
            Else
                fps_list.Cells(Me.selectrow, 14).Value = False
            End If
            If cust.Csendflg = "1" Then
                fps_list.Cells(Me.selectrow, 14).Value = True
            Else
                fps_list.Cells(Me.selectrow, 14).Value = False
            End If
            If cust.Crecflg = "1" Then
                fps_list.Cells(Me.selectrow, 15).Value = True
            Else
                fps_list.Cells(Me.selectrow, 15).Value = False
            End If
            If cust.Cseikyuflg = "1" Then
                fps_list.Cells(Me.selectrow, 16).Value = True
            Else
                fps_list.Cells(Me.selectrow, 16).Value = False
            End If
            fps_list.Cells(Me.selectrow, 17).Value = cust.CBun
            ' Line breaks in the memo become spaces, matching the Replace that PrintTaisyoQuery
            ' applies in SQL, so single-line cells look the same either way.
            fps_list.Cells(Me.selectrow, 18).Value = Replace(Replace(cust.Cmemo, vbCr, " "), vbLf, " ")
            fps_list.Cells(Me.selectrow, 19).Value = cust.Cpriority
            fps_list.Cells(Me.selectrow, 20).Value = cust.Cpriority_comment
            fps_list.Cells(Me.selectrow, 24).Value = cust.Ckeisyo

            Try
                ' A colour code that FromHtml cannot parse is ignored, and the row keeps its
                ' previous background.
                fps_list.Rows(Me.selectrow).BackColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        '一覧表示をテーブルにインサート（印刷）

        ue_print()

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a saved print-target list and loads it into the grid only on OK.
    ''' </summary>
    Private Sub cb_print_taisyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print_taisyo.Click
        Dim f_frm As Frm_search_print_taisyo

        f_frm = New Frm_search_print_taisyo

        f_frm.ShowDialog()
        If f_frm.DialogResult <> Windows.Forms.DialogResult.OK Then
            f_frm.Dispose()
            Exit Sub
        End If
        ' il_id is read before Dispose, so the chosen id is still available to the query.
        PrintTaisyoQuery(f_frm.il_id)
        f_frm.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces the list grid's rows with the customers stored under the given print-target id.
    ''' Each row's fields come from Customer, and its background colour comes from the customer's
    ''' priority.
    ''' </summary>
    Private Sub PrintTaisyoQuery(ByVal id As Long)
        Dim conn As System.Data.OleDb.OleDbConnection
        Dim SQLtxt As String


        Dim ds As Data.DataSet

        SQLtxt = ""
        ds = New DataSet

        SQLtxt += "SELECT m_print_taisyo.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1," & vbCrLf
        SQLtxt += "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, " & vbCrLf
        SQLtxt += "Customer.receive_flg, Customer.seikyu_flg,Replace( Replace( Customer.cust_memo, Char(13), ' '), Char(10), ' ') cust_memo, " & vbCrLf
        SQLtxt += "Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo, m_priority.colorcd, Customer.priority_comment, Customer.priority_cd " & vbCrLf
        ' Both joins are LEFT OUTER. Every stored entry for the id is kept even when its customer
        ' or priority row is missing, and the missing fields then arrive as nulls.
        SQLtxt += "FROM m_print_taisyo LEFT OUTER JOIN Customer ON m_print_taisyo.company_cd = Customer.company_cd " & vbCrLf
        SQLtxt += "and m_print_taisyo.Customer_id = Customer.Customer_id " & vbCrLf
        SQLtxt += "LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        SQLtxt += "Customer.priority_cd = m_priority.priority_cd" & vbCrLf

        ' The company code has its quotes doubled. The id is a Long, so its text can only be
        ' digits and a sign.
        SQLtxt += "WHERE ( m_print_taisyo.company_cd = '" + Replace(ClsGloval.gs_company, "'", "''") + "' ) " & vbCrLf
        SQLtxt += "and ( m_print_taisyo.id = " + id.ToString + " ) " & vbCrLf
        ' The customer id is the last sort key, so customers with the same kana and name still
        ' come out in a fixed order.
        SQLtxt += "ORDER BY Customer_kana, Customer.Customer_name, m_print_taisyo.Customer_id"


        conn = New System.Data.OleDb.OleDbConnection
        ' If the connection cannot be made, the method returns before the grid is cleared.
        If MSSSqlConnect(conn, True) = False Then
            Exit Sub
        End If

        Dim cmd As New System.Data.OleDb.OleDbCommand

        Try

            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = SQLtxt

            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' The grid is emptied before reading, so a list with no rows leaves it empty and the
            ' count label at zero.
            fps_list.RowCount = 0

            ' The wait cursor is restored to the default in the Finally block, including when the
            ' read throws.
            Me.Cursor = Cursors.WaitCursor

            Using dr As OleDbDataReader = cmd.ExecuteReader
                Dim ii As Integer = 0

                Dim i As Integer
                Dim view As DefaultSheetDataModel
                Dim s As String
                Dim e As Exception

                If dr.HasRows Then
                    fp_list.SuspendLayout()

                    ' Sort indicators are cleared because the rows are shown in the SQL order, not
                    ' the order of any column the user sorted earlier.
                    For i = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    ' Values are written through the sheet's data model instead of through its
                    ' cell objects.
                    view = fp_list.ActiveSheet.Models.Data

                    While dr.Read
                        ' ii always equals the number of rows already added, so each new row is
                        ' appended at the end.
                        view.AddRows(ii, 1)


                        ' The tag flags fill check columns 0 to 2. Column 3 is not set here, so it
                        ' starts unchecked in the count.
                        If dr("tag1").ToString = "1" Then
                            view.SetValue(ii, 0, True)
                        Else
                            view.SetValue(ii, 0, False)
                        End If

                        If dr("tag2").ToString = "1" Then
                            view.SetValue(ii, 1, True)
                        Else
                            view.SetValue(ii, 1, False)
                        End If

                        If dr("tag3").ToString = "1" Then
                            view.SetValue(ii, 2, True)
                        Else
                            view.SetValue(ii, 2, False)
                        End If

                        ' Blank text fields are skipped, so their cells stay empty rather than
                        ' holding an empty string.
                        If BlankCheckValue(dr("Customer_name"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 5, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_name2"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 6, BlankCheckValue(dr("Customer_name2"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_kana"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 7, BlankCheckValue(dr("Customer_kana"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_zip"), TypeS.Str) <> "" Then
                            ' Unlike the other text columns, the zip code is written as the raw
                            ' reader value.
                            view.SetValue(ii, 8, dr("Customer_zip"))
                        End If

                        If BlankCheckValue(dr("Customer_add1"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 9, BlankCheckValue(dr("Customer_add1"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_add2"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 10, BlankCheckValue(dr("Customer_add2"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_add3"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 11, BlankCheckValue(dr("Customer_add3"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_tel"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 12, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_fax"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 13, BlankCheckValue(dr("Customer_fax"), TypeS.Str))
                        End If


                        If dr("send_flg").ToString = "1" Then
                            view.SetValue(ii, 14, True)
                        Else
                            view.SetValue(ii, 14, False)
                        End If

                        If dr("receive_flg").ToString = "1" Then
                            view.SetValue(ii, 15, True)
                        Else
                            view.SetValue(ii, 15, False)
                        End If

                        If dr("seikyu_flg").ToString = "1" Then
                            view.SetValue(ii, 16, True)
                        Else
                            view.SetValue(ii, 16, False)
                        End If

                        ' In Visual Basic, a string compared with Nothing is equal to an empty
                        ' string, so an empty cust_bunrui is skipped.
                        If dr("cust_bunrui").ToString <> Nothing Then
                            view.SetValue(ii, 17, dr("cust_bunrui").ToString)
                        End If

                        If BlankCheckValue(dr("cust_memo"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 18, BlankCheckValue(dr("cust_memo"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("priority_cd"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 19, BlankCheckValue(dr("priority_cd"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("priority_comment"), TypeS.Str) <> "" Then
                            view.SetValue(ii, 20, BlankCheckValue(dr("priority_comment"), TypeS.Str))
                        End If

                        ' Shows the id zero-padded to six digits, for example 42 becomes "000042".
                        ' Longer ids keep all their digits.
                        view.SetValue(ii, 21, CLng(dr("Customer_id")).ToString("000000"))
                        ' The raw id goes into hidden column 22, where ChangedCustomer reads it
                        ' back.
                        view.SetValue(ii, 22, dr("Customer_id"))
                        ' Each loaded row starts with the edited flag at 0, and
                        ' fp_list_EditModeOff raises it to 1.
                        view.SetValue(ii, 23, 0)

                        view.SetValue(ii, 24, BlankCheckValue(dr("keisyo"), TypeS.Str))

                        '背景色
                        If BlankCheckValue(dr("colorcd"), TypeS.Str) <> "" Then
                            s = ""
                            s = dr("colorcd").ToString

                            Try

                                fps_list.Rows(ii).BackColor = System.Drawing.ColorTranslator.FromHtml(s)

                            Catch ex As Exception
                                ' A colour code that cannot be parsed is held in e and not
                                ' reported, and the row stays uncoloured.
                                e = ex
                            End Try


                        End If

                        ii = ii + 1
                    End While

                    'データの件数
                    SetSelectKensu()

                    fps_list.ActiveRowIndex = 0


                    fp_list.ResumeLayout(True)

                Else
                    ' When there are no rows the grid was already emptied, so the label shows
                    ' "0/0".
                    SetSelectKensu()
                End If

            End Using

        Finally
            ' Cleanup runs whether the read succeeds or throws, so the connection is closed and
            ' the command released either way.
            If Not cmd Is Nothing Then cmd.Dispose()
            If conn.State = ConnectionState.Open Then conn.Close()
            ' Layout is resumed here as well, so the grid redraws even if an exception left the
            ' suspension from the loading branch in place.
            fp_list.ResumeLayout(True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
