' Shows one company's customers in a FarPoint sheet where the user can filter, edit cells, save,
' delete, add, export and print them, and the column layout is kept between sessions. On load,
' InitialSetup fills the code lists and combo cell types. ue_query then builds SQL from the
' radio-button choices, or from a detail-search clause, and fills the sheet. After that the saved
' column widths and visibility are restored and the header menu is built. Edits are tracked in the
' shared mod_flg and in a hidden per-row flag in column 21, and ue_update reads that flag to write
' only changed rows in one transaction. Export and name-list printing both go through
' CreateWorkData, which copies the displayed customer ids into a work table in display order.
Imports System.Data.OleDb
Imports cmn
Imports cls
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Implements If_plugin so the host can hand in the shared ClsGloval object through SetValue and
''' read it back through GetValue. Every database query here takes the company code from
''' ClsGloval.gs_company.
''' </summary>
Public Class Frm_search_cust
    Implements cls.If_plugin

    ''' <summary>
    ''' The last column that Enter navigation in fp_list_KeyDown walks to. Pressing Enter on this
    ''' column wraps to column 1 of the next row.
    ''' </summary>
    Dim column_maxNo As Integer = 18
    Dim gs_selectforecolor As New Color
    Dim gs_selectbackcolor As New Color
    ''' <summary>
    ''' Set True only in EditModeOff when a cell value changes, and set False only at the end of a
    ''' successful ue_update. FormClosing reads it again after calling ue_update to tell whether the
    ''' save went through.
    ''' </summary>
    Dim mod_flg As Boolean = False                  'データ更新フラグ
    ''' <summary>
    ''' Starts with an empty entry, like cbo_con, so index n here is the code shown as item n in
    ''' cbo_con. ue_query reads the code at cbo_con.SelectedIndex.
    ''' </summary>
    Dim ListBunCd As New List(Of String)            'お客様分類コードのリスト
    ''' <summary>
    ''' ListPriority, ListPriority_Name and ListPriority_Color are parallel lists: index n in each
    ''' describes the same m_priority row, and index 0 is an empty entry. A code's position in
    ''' ListPriority therefore selects its name and color.
    ''' </summary>
    Dim ListPriority As New List(Of String)         '重要度コードのリスト
    Dim ListPriority_Name As New List(Of String)   '重要度名称のリスト
    Dim ListPriority_Color As New List(Of String)  '重要度文字色のリスト
    ''' <summary>
    ''' CustKbn chooses which kind flag ue_query filters on. SearchKbn chooses which text box, combo
    ''' or number range feeds the WHERE clause. Both change only through the radio button handlers
    ''' and InitialSetup.
    ''' </summary>
    Dim CustKbn As EnumCustomerKbn = EnumCustomerKbn.All        'お客様区分（依頼主、届け先等）
    Dim SearchKbn As EnumCustSearch = EnumCustSearch.All        '検索区分（お客様名、電話番号等）
    Dim DsCust As New DataSet                       'お客様データセット
    ''' <summary>
    ''' Holds the last SQL built by ue_query, which also runs this string as its command text.
    ''' </summary>
    Dim is_sql As String = ""                         'お客様検索SQL（印刷で使用）
    ''' <summary>
    ''' Captured by EditModeOn and compared in EditModeOff to decide whether the edited row is
    ''' marked as changed.
    ''' </summary>
    Dim OriginalVal As String                       'セル入力後、テキスト変更されたか？判断する用（入力前のデータが入る）
    ''' <summary>
    ''' Comes from Frm_siborikomi in detail-search mode. When it is not empty, ue_query appends it
    ''' instead of the kind and search clauses and binds no parameters.
    ''' </summary>
    Dim is_addwhere As String = ""                  '詳細検索した場合の条件句
    ''' <summary>
    ''' Starts with an empty entry so its indices line up with the items of cbo_con2, just as
    ''' ListBunCd does with cbo_con.
    ''' </summary>
    Dim ListBunCd2 As New List(Of String)            'お客様分類２コードのリスト

    ''' <summary>
    ''' When the user agrees to save, ue_update runs. If mod_flg is still True afterwards, either
    ''' the save failed or ue_preupdate rejected it, so closing is cancelled and the edits stay on
    ''' screen.
    ''' </summary>
    Private Sub Frm_search_cust_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        '更新していれば、保存の確認
        If mod_flg Then
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                          MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                ue_update()
                If mod_flg Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Reached on every close that is not cancelled, including when the user declined to save,
        ' so the column layout is always stored.
        ColumnConditionSave()
    End Sub

    ''' <summary>
    ''' Ctrl+S saves from anywhere on the form because the form receives this KeyDown.
    ''' </summary>
    Private Sub Frm_search_cust_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'ctrl+S で 更新
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            ' Focus moves to the update button before saving, which takes it off the grid. This
            ' lets an open cell edit end, and EditModeOff flag its row, before ue_update reads the
            ' cells.
            cb_update.Focus()
            ue_update()
        End If
    End Sub

    ''' <summary>
    ''' The order matters. InitialSetup must fill the code lists before ue_query uses them. Saved
    ''' widths and visibility are applied to the columns ue_query has just filled. The header menu
    ''' is built last so its check marks match the restored visibility.
    ''' </summary>
    Private Sub Frm_search_cust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '画面の拡大しない
        If Mod_variable.ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized

        '初期設定を行う
        InitialSetup()

        'お客様データを取得する
        ue_query()

        ColumnConditionSet()
        CreateHeader()

        '区分：0（ただし、カラム数を変更した時はこの№を修正する）
        fps_list.Columns(20).Visible = False
        fps_list.Columns(21).Visible = False
    End Sub

    ''' <summary>
    ''' Flips the clicked item's check mark, then shows or hides each column whose header text
    ''' equals the item text. The menu only opens after ColumnConditionSet has assigned tags, which
    ''' fp_list_CellClick checks.
    ''' </summary>
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        Dim hwk = DirectCast(sender, ToolStripMenuItem)
        hwk.Checked = Not hwk.Checked
        For i As Integer = 0 To tags.Length - 1
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, j).Text = hwk.Text Then
                    fps_list.Columns(j).Visible = hwk.Checked
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Parallel arrays from the comma-separated settings: entry i of tags names a column by its
    ''' header text, and the same entry of wid and vis gives that column's width and visibility.
    ''' tags stays Nothing until ColumnConditionSet assigns it.
    ''' </summary>
    Private tags, wid, vis As String()
    ''' <summary>
    ''' Builds one check item per column index 1 through 19, labelled with that column's header text
    ''' and checked when the column is visible. Column 0 and columns from 20 up get no item, so the
    ''' menu cannot toggle the button, raw-id, change-flag or later columns.
    ''' </summary>
    Private Sub CreateHeader()
        Dim mb As New List(Of ToolStripMenuItem)
        For i As Integer = 1 To 19
            Dim hwk As New ToolStripMenuItem()
            hwk.Text = fps_list.ColumnHeader.Cells(0, i).Text
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(i).Visible Then
                    hwk.Checked = True
                Else
                    hwk.Checked = False
                End If
            Catch ex As Exception

            End Try
            AddHandler hwk.Click, AddressOf ToolStrip_Click
            mb.Add(hwk)
        Next
        cms_header.Items.AddRange(mb.ToArray)
    End Sub

    ''' <summary>
    ''' Matches entries to columns by header text, not by position. For example, if tags(2) equals
    ''' the header of column 5, column 5 takes wid(2) and vis(2). Width and visibility are converted
    ''' implicitly from text. Any failure, such as a missing setting or a non-numeric width, ends
    ''' the loops silently, and the remaining columns keep their designed layout.
    ''' </summary>
    Private Sub ColumnConditionSet()
        Try
            tags = Split(My.Settings.tagname, ",")
            wid = Split(My.Settings.columnwidth, ",")
            vis = Split(My.Settings.VisiKbn, ",")
            For i As Integer = 0 To tags.Length - 1
                For j As Integer = 0 To fps_list.ColumnCount - 1
                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                        If fps_list.ColumnHeader.Cells(0, j).Text.ToString = tags(i) Then
                            fps_list.Columns(j).Width = wid(i)
                            fps_list.Columns(j).Visible = vis(i)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes three comma-joined lists in the same column order, skipping columns with no header
    ''' text, so position i in every list describes one column. Visible is stored as True or False
    ''' text, which ColumnConditionSet converts back. Any error leaves the previously saved settings
    ''' unchanged.
    ''' </summary>
    Private Sub ColumnConditionSave()
        Try
            Dim tags1 As New List(Of String)
            Dim wids As New List(Of String)
            Dim viss As New List(Of String)
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                    tags1.Add(fps_list.ColumnHeader.Cells(0, j).Text.ToString)
                    wids.Add(fps_list.Columns(j).Width)
                    viss.Add(fps_list.Columns(j).Visible.ToString)
                End If
            Next
            My.Settings.tagname = Strings.Join(tags1.ToArray, ",")
            My.Settings.columnwidth = Strings.Join(wids.ToArray, ",")
            My.Settings.VisiKbn = Strings.Join(viss.ToArray, ",")
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

#Region "オブジェクト参照用プロパティ"

    ''' <summary>
    ''' 他クラスからオブジェクトを参照
    ''' </summary>
    Public ReadOnly Property GetValue As Object _
        Implements If_plugin.GetValue
        Get
            ' Returns the shared object itself. Frm_siborikomi is handed the object the same way
            ' and returns it through its own GetValue.
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' 他クラスへオブジェクトを設定
    ''' </summary>
    ''' <param name="val"></param>
    Public Sub SetValue(ByRef val As Object) _
        Implements If_plugin.SetValue
        ' Replaces the shared object. The company code used by every later query comes from
        ' whatever is passed in here.
        ClsGloval = val
    End Sub
#End Region

    ''' <summary>
    ''' 新規お客様登録
    ''' </summary>
    Private Sub ue_cust_add()
        '更新していれば、保存の確認
        If mod_flg Then
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                          MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If
        ' The detail form opens in NewRow mode for all customer kinds. The list is reloaded
        ' afterwards whether or not a customer was actually added.
        Dim FrmCustDetail As New Frm_cust
        FrmCustDetail.ParentFrm = EnumParentFrm.Customer
        FrmCustDetail.CustKbn = EnumCustomerKbn.All
        FrmCustDetail.RowStatus = EnumRowStatus.NewRow
        FrmCustDetail.ShowDialog()
        FrmCustDetail.Dispose()

        '再取得
        ue_query()
    End Sub

    ''' <summary>
    ''' 削除前チェック
    ''' </summary>
    ''' <param name="kensu">データの件数</param>
    ''' <returns></returns>
    Private Function ue_predelete(ByVal id As Long, Optional ByRef kensu As Long = 0) As Boolean
        ' Returns False to stop the delete, either for id 0 or when a count query fails. Otherwise
        ' it returns True, with kensu holding the Buy count when that count is above zero, or else
        ' the Buy_detail count. ue_detail_delete then removes the customer when kensu is 0 and
        ' only flags it otherwise.
        Dim data As String

        'IDが0の場合
        If id = 0 Then
            MessageBox.Show("この番号は削除することはできません。", "確認")
            Return False
        End If

        '仕入れデータを見る
        data = ""
        Dim Ds As New DataSet
        ' Example: if Buy has 3 rows for this customer and company, kensu becomes 3 and the
        ' function returns at once without reading Buy_detail.
        data = "select Count(*) as kensu from Buy where Company_cd = '" & ClsGloval.gs_company & "' and Customer_id = " & id.ToString
        If Not MySqlSelect(data, Ds, True) Then
            Return False
        Else        'データを取得した場合
            If Ds.Tables(0).Rows.Count > 0 Then
                For Each Dr As DataRow In Ds.Tables(0).Rows
                    kensu = Convert.ToInt64(Dr("kensu"))
                    If kensu > 0 Then
                        Return True     '処理継続
                    End If
                Next
            End If
        End If

        '仕入明細内にこのコードがあるか
        Ds = New DataSet
        ' Reached only when the Buy count was 0. kensu ends as this count, so a result of 0 allows
        ' a physical delete.
        data = "select Count(*) as kensu from Buy_detail where Company_cd = '" & ClsGloval.gs_company & "' and Customer_id = " & id.ToString
        If Not MySqlSelect(data, Ds, True) Then
            Return False
        Else        'データを取得した場合
            If Ds.Tables(0).Rows.Count > 0 Then
                For Each Dr As DataRow In Ds.Tables(0).Rows
                    kensu = Convert.ToInt64(Dr("kensu"))
                Next
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' 行削除
    ''' </summary>
    Private Sub ue_detail_delete()
        ' Deletes the customer in the active row, taking its id from hidden column 20. The sheet
        ' row is removed only after the database change succeeds.
        Dim rtn As DialogResult
        Dim data As String

        '選択している行にジャンプ
        If fps_list.RowCount <= 0 Then Exit Sub
        Dim index As Integer = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(index, 20)

        ' Highlights columns 0 to 18 of the row (19 columns from column 0) so the user can see
        ' which row the confirmation refers to. The selection is cleared on No and after deleting.
        fps_list.AddSelection(index, 0, 1, 19)

        'コード削除
        Dim id As Long = 0
        If Not IsNothing(fps_list.Cells(index, 20).Value) Then id = fps_list.Cells(index, 20).Value
        Dim kensu As Long = 0
        ' ue_predelete shows its own message for id 0, so this just stops without a second prompt.
        If Not ue_predelete(id, kensu) Then Exit Sub

        rtn = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認",
                  MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        'NOであれば処理終了
        If rtn = Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If

        ' With kensu 0 the Customer row itself is deleted. Otherwise non_search_flg and dmejectflg
        ' are set to '1'. Because ue_query reads only rows with non_search_flg '0', the customer
        ' disappears from later searches while its purchase records keep their customer id.
        If kensu = 0 Then
            '実レコード削除
            If id = 0 Then
            ElseIf id <> 0 Then
                Dim pa(1), va(1) As String
                data = " Delete From Customer Where Customer_id = ? and company_cd = ?"
                pa(0) = "@cd" : va(0) = id.ToString
                pa(1) = "@com" : va(1) = ClsGloval.gs_company
                If Not ParmExecute(data, pa, va, True) Then Exit Sub
            End If
        Else
            '論理削除
            Dim pa(3), va(3) As String
            data = "UPDATE Customer SET non_search_flg = ?, dmejectflg = ? WHERE Customer_id = ? and company_cd = ?"
            pa(0) = "@non_search_flg" : va(0) = "1"
            pa(1) = "@dmejectflg" : va(1) = "1"
            pa(2) = "@Customer_id" : va(2) = id.ToString
            pa(3) = "@company_cd" : va(3) = ClsGloval.gs_company
            If Not ParmExecute(data, pa, va, True) Then Exit Sub
        End If

        '選択している行を削除
        fps_list.RemoveRows(index, 1)
        fps_list.ClearSelection()
        sWaitTime(1000, "削除しました")


    End Sub

    ''' <summary>
    ''' お客様データを取得する
    ''' </summary>
    Private Sub ue_query()
        '更新していれば、保存の確認
        If mod_flg Then
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                          MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If

        'スプレッドに表示する
        Me.Cursor = Cursors.WaitCursor
        ' The query is built in parts. item filters on one kind flag chosen by CustKbn. where
        ' holds the SearchKbn condition with ? placeholders. prm collects one value per
        ' placeholder in order, because OleDb binds ? markers by position.
        Dim sql, add, item, where, name As String            '追加検索に使う句、項目名

        sql = ""
        add = ""
        item = "" : where = ""
        name = ""
        Dim prm As New List(Of String)                      '検索条件のパラメータ値
        Dim st_no As Long = 0
        ' Defaults for a customer-number search. An empty or non-numeric start becomes 0 and an
        ' empty or non-numeric end becomes 9999999, so leaving both boxes blank matches every
        ' number in that range.
        Dim ed_no As Long = 9999999

        '検索区分
        '依頼主、届け先、請求先の場合
        Select Case CustKbn
            Case EnumCustomerKbn.Irai
                item = "AND ( Customer.send_flg = '1' ) "
            Case EnumCustomerKbn.Todoke
                item = "AND ( Customer.receive_flg = '1' ) "
            Case EnumCustomerKbn.Seikyu
                item = "AND ( Customer.seikyu_flg = '1' ) "
        End Select

        '検索項目
        '名前検索の場合
        Select Case SearchKbn
            Case EnumCustSearch.Kana    'カナの場合
                name = txt_con.Text
                If name <> "" Then
                    where = "AND ( Customer_kana like '%' + ? + '%') "
                    prm.Add(name)
                End If
            Case EnumCustSearch.Name    '名前（漢字）の場合
                name = txt_con.Text
                If name <> "" Then
                    ' The condition has two placeholders, one per name column, so the same value
                    ' is added twice.
                    where = "AND ( ( Customer_name like '%' + ? + '%') OR ( Customer_name2 like '%' + ? + '%') ) "
                    prm.Add(name)
                    prm.Add(name)
                End If
            Case EnumCustSearch.Tel    '電話番号の場合
                name = txt_con.Text
                If name <> "" Then
                    ' Hyphens are removed from both the stored numbers and the pattern. Input
                    ' 03-1234 becomes the pattern %031234%, which matches a stored 03-1234-5678
                    ' once it is stripped to 0312345678. The three placeholders need three copies
                    ' of the value.
                    where = "AND ( ( REPLACE( Customer_tel, '-', '' ) like REPLACE( '%' + ? + '%', '-', '' ) ) OR "
                    where += "( REPLACE( Customer_keitai, '-', '' ) like REPLACE( '%' + ? + '%', '-', '' ) ) OR "
                    where += "( REPLACE( Customer_tel2, '-', '' ) like REPLACE( '%' + ? + '%', '-', '' ) ) ) "
                    prm.Add(name)
                    prm.Add(name)
                    prm.Add(name)
                End If
            Case EnumCustSearch.Add    '住所の場合
                name = txt_con.Text
                If name <> "" Then
                    ' ISNULL turns each missing address part into empty text, so one null part
                    ' does not make the joined address null and drop the row.
                    where = "AND ( ISNULL( Customer_add1, '' ) + ISNULL( Customer_add2, '' ) + ISNULL( Customer_add3, '' ) like '%' + ? + '%' ) "
                    prm.Add(name)
                End If
            Case EnumCustSearch.Bunrui     '分類検索
                ' SelectedIndex 0 is the empty entry added first by GetBunrui, which gives name ""
                ' and so adds no filter.
                name = ListBunCd(cbo_con.SelectedIndex)
                If name <> "" Then
                    where = "AND ( cust_bunrui = ? ) "
                    prm.Add(name)
                End If
            Case EnumCustSearch.No    'お客様番号の場合
                Try
                    ' Assigning the text to a Long converts it implicitly. Empty or non-numeric
                    ' text throws, and the catch falls back to the default bound. The numbers are
                    ' written into the SQL as text, for example between 120 and 9999999.
                    st_no = txt_nos.Text
                Catch ex As Exception
                    st_no = 0
                End Try
                Try
                    ed_no = txt_noe.Text
                Catch ex As Exception
                    ed_no = 9999999
                End Try
                where = "AND ( Customer_id between " & st_no.ToString & " and " & ed_no.ToString & " ) "
            Case EnumCustSearch.Memo    'メモの場合
                name = txt_con.Text
                If name <> "" Then
                    where = "AND ( ( Cust_memo like '%' + ? + '%') OR ( Cust_memo2 like '%' + ? + '%' ) ) "
                    prm.Add(name)
                    prm.Add(name)
                End If
            Case EnumCustSearch.Bunrui2     '分類２検索
                name = ListBunCd2(cbo_con2.SelectedIndex)
                If name <> "" Then
                    where = "AND ( cust_bunrui2 = ? ) "
                    prm.Add(name)
                End If
        End Select

        sql += "SELECT Customer_id, Customer_name, Customer_name2, Customer_zip, Customer_add1," + vbCrLf
        sql += "Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_kana, send_flg, " + vbCrLf
        sql += "receive_flg, seikyu_flg, cust_memo, cust_bunrui, keisyo, m_priority.colorcd, " + vbCrLf
        sql += "Customer.priority_comment, Customer.priority_cd, Customer.cust_bunrui2, Customer.cust_memo2 " + vbCrLf
        sql += "FROM Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " + vbCrLf
        sql += "Customer.priority_cd = m_priority.priority_cd "
        ' Every query is limited to the current company and to customers whose non_search_flg is
        ' '0', which excludes those flagged by ue_detail_delete.
        sql += "WHERE ( Customer.company_cd = '" & ClsGloval.gs_company & "' ) and ( non_search_flg = '0' ) " + vbCrLf

        '詳細検索した時は、その条件句を使う
        If is_addwhere <> "" Then
            sql += is_addwhere
        Else
            sql += item + vbCrLf
            sql += where + vbCrLf
        End If
        ' Sorts by kana, then name, then id, so customers with the same kana and name still come
        ' out in a fixed order.
        sql += "ORDER BY Customer_kana, Customer_name, Customer_id"
        is_sql = sql

        Dim cn As New OleDbConnection      'コネクションオブジェクトの生成
        'コネクションを開く
        If Not MSSSqlConnect(cn, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using cm As New OleDbCommand
            cm.Connection = cn
            cn.Open()
            cm.CommandText = is_sql
            ' Parameters belong only to the where clause. The detail-search clause contains no
            ' placeholders, so nothing is bound for it.
            If is_addwhere = "" Then
                For Each v As String In prm
                    cm.Parameters.AddWithValue("?", v)
                Next
            End If
            ' Setting RowCount to 0 before reading means an empty result leaves an empty sheet and
            ' a count of 0.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            Using dr As OleDbDataReader = cm.ExecuteReader()
                Dim ln As Integer = 0
                lbl_kensu.Text = ln.ToString
                If dr.HasRows Then
                    ' Sort indicators are cleared because the row order now comes from the SQL
                    ' ORDER BY. Rows are added through the data model while layout is suspended.
                    fp_list.SuspendLayout()
                    For i As Integer = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next
                    'データの検索処理
                    Dim DefSt As Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data

                    Do Until Not dr.Read
                        ' ln is both the sheet row index being filled and the running count shown
                        ' in lbl_kensu afterwards.
                        DefSt.AddRows(ln, 1)
                        'お客様名（漢字）、お客様名（カナ）、電話番号、FAX番号
                        '郵便番号、住所１（都道府県）、住所２（市区町村）、住所３（それ以降）、備考
                        If BlankCheckValue(dr("Customer_name"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 1, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_name2"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 2, BlankCheckValue(dr("Customer_name2"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_kana"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 3, BlankCheckValue(dr("Customer_kana"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_zip"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 4, dr("Customer_zip"))
                        If BlankCheckValue(dr("Customer_add1"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 5, BlankCheckValue(dr("Customer_add1"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_add2"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 6, BlankCheckValue(dr("Customer_add2"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_add3"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 7, BlankCheckValue(dr("Customer_add3"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_tel"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 8, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                        If BlankCheckValue(dr("Customer_fax"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 9, BlankCheckValue(dr("Customer_fax"), TypeS.Str))
                        ' The three kind flags become checkbox values: '1' gives True, and
                        ' anything else, including null, gives False.
                        If dr("send_flg").ToString = "1" Then DefSt.SetValue(ln, 10, True) Else DefSt.SetValue(ln, 10, False)
                        If dr("receive_flg").ToString = "1" Then DefSt.SetValue(ln, 11, True) Else DefSt.SetValue(ln, 11, False)
                        If dr("seikyu_flg").ToString = "1" Then DefSt.SetValue(ln, 12, True) Else DefSt.SetValue(ln, 12, False)

                        If dr("cust_bunrui").ToString <> Nothing Then DefSt.SetValue(ln, 13, dr("cust_bunrui").ToString)
                        If dr("cust_bunrui2").ToString <> Nothing Then DefSt.SetValue(ln, 14, dr("cust_bunrui2").ToString)
                        If BlankCheckValue(dr("cust_memo"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 15, BlankCheckValue(dr("cust_memo"), TypeS.Str))
                        If BlankCheckValue(dr("cust_memo2"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 16, BlankCheckValue(dr("cust_memo2"), TypeS.Str))
                        ' Column 18 is unlocked only when the customer has a priority code.
                        ' EditModeOff applies the same rule when column 17 is edited.
                        If BlankCheckValue(dr("priority_cd"), TypeS.Str) <> "" Then
                            DefSt.SetValue(ln, 17, BlankCheckValue(dr("priority_cd"), TypeS.Str))
                            fps_list.Cells(ln, 18).Locked = False
                        Else
                            fps_list.Cells(ln, 18).Locked = True
                        End If
                        If BlankCheckValue(dr("priority_comment"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 18, BlankCheckValue(dr("priority_comment"), TypeS.Str))
                        ' Column 19 shows the id padded to six digits, so 42 becomes 000042.
                        ' Column 20 keeps the raw id used by delete, save, the detail form and the
                        ' work table. Column 21 is the change flag and starts at 0.
                        DefSt.SetValue(ln, 19, CLng(dr("Customer_id")).ToString("000000"))
                        DefSt.SetValue(ln, 20, dr("Customer_id"))
                        DefSt.SetValue(ln, 21, 0)
                        If BlankCheckValue(dr("keisyo"), TypeS.Str) <> "" Then DefSt.SetValue(ln, 22, BlankCheckValue(dr("keisyo"), TypeS.Str))

                        '重要度の文字色が登録してある場合には、行の色も変更
                        If BlankCheckValue(dr("colorcd"), TypeS.Str) <> "" Then
                            Dim hwk As String = ""
                            hwk = dr("colorcd").ToString
                            Try
                                fps_list.Rows(ln).BackColor = ColorTranslator.FromHtml(hwk)
                            Catch ex As Exception

                            End Try

                        End If

                        ln += 1
                    Loop

                    lbl_kensu.Text = ln.ToString
                    fps_list.ActiveRowIndex = 0
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
        ' Runs even when the reader or a cell assignment throws, so the connection is released and
        ' the cursor restored. The exception itself still reaches the caller.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Dispose()
        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' 更新前チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ue_preupdate() As Boolean

        ' Rejects an empty sheet. Then, for each row whose flag in column 21 is 1, at least one of
        ' the three kind checkboxes in columns 10 to 12 must be ticked. Unchanged rows are not
        ' checked.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If

        '三区分にすべてチェックがない場合
        For i As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 21).Value = 1 Then
                If fps_list.Cells(i, 10).Value = False AndAlso fps_list.Cells(i, 11).Value = False AndAlso fps_list.Cells(i, 12).Value = False Then
                    ' The message uses a 1-based row number, so sheet index 4 is reported as row
                    ' 5. The grid then scrolls to that row and puts the cursor on its first
                    ' checkbox.
                    MessageBox.Show(String.Format("{0}行目の区分が入力されていません。", i + 1), "確認")
                    fp_list.SetViewportTopRow(0, i)
                    fps_list.ActiveRowIndex = i
                    fps_list.SetActiveCell(i, 10)
                    fp_list.Select()
                    Return False
                End If
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' データ登録処理
    ''' </summary>
    Private Sub ue_update()
        ' Saves each row whose column 21 flag is 1, using its own connection and a single
        ' transaction. Unchanged rows are never written.
        Dim cn As OleDbConnection
        Dim tx As OleDbTransaction           'トランザクションオブジェクトの生成

        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer = 0

        If Not ue_preupdate() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'トランザクション処理を実行する
        cn = New OleDbConnection       'コネクションオブジェクトの生成
        If Not MSSSqlConnect(cn, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then cn.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        ' Each Cls_customer.UpdateCustomer call receives the open connection and this transaction,
        ' so the row updates commit together. An exception rolls back, shows its message and
        ' leaves mod_flg True.
        tx = cn.BeginTransaction()
        Try
            For i = 0 To fps_list.RowCount - 1
                If fps_list.Cells(i, 21).Value = 1 Then

                    ' The row's fields are read from the column layout that ue_query fills, with
                    ' the raw id taken from column 20.
                    Dim cust_cd As Long = fps_list.Cells(i, 20).Value
                    Dim CC As New Cls_customer
                    CC.Cname = BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Str)
                    CC.Cname2 = BlankCheckValue(fps_list.Cells(i, 2).Value, TypeS.Str)
                    CC.Ckana = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str)
                    CC.Czip = BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Str)
                    CC.Cadd1 = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Str)
                    CC.Cadd2 = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str)
                    CC.Cadd3 = BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Str)
                    CC.Ctel = BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Str)
                    CC.Cfax = BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str)
                    ' Checkbox cells become '1' or '0', the same text ue_query compares when
                    ' loading.
                    If fps_list.Cells(i, 10).Value Then CC.Csendflg = "1" Else CC.Csendflg = "0"
                    If fps_list.Cells(i, 11).Value Then CC.Crecflg = "1" Else CC.Crecflg = "0"
                    If fps_list.Cells(i, 12).Value Then CC.Cseikyuflg = "1" Else CC.Cseikyuflg = "0"
                    ' An empty or missing classification or priority cell becomes Nothing instead
                    ' of text.
                    If fps_list.Cells(i, 13).Value <> Nothing Then CC.CBun = BlankCheckValue(fps_list.Cells(i, 13).Value, TypeS.Str) Else CC.CBun = Nothing
                    If fps_list.Cells(i, 14).Value <> Nothing Then CC.CBun2 = BlankCheckValue(fps_list.Cells(i, 14).Value, TypeS.Str) Else CC.CBun2 = Nothing
                    CC.Cmemo = BlankCheckValue(fps_list.Cells(i, 15).Value, TypeS.Str)
                    CC.Cmemo2 = BlankCheckValue(fps_list.Cells(i, 16).Value, TypeS.Str)
                    If fps_list.Cells(i, 17).Value <> Nothing Then CC.Cpriority = BlankCheckValue(fps_list.Cells(i, 17).Value, TypeS.Str) Else CC.Cpriority = Nothing
                    CC.Cpriority_comment = BlankCheckValue(fps_list.Cells(i, 18).Value, TypeS.Str)

                    If Not CC.UpdateCustomer(cust_cd, ClsGloval.gs_company, cn, tx) Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Next
            tx.Commit()
            ' The flag is reset for every row once the save is committed, changed or not.
            For i = 0 To fps_list.RowCount - 1
                fps_list.Cells(i, 21).Value = 0
            Next
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
        cn.Dispose()
        sWaitTime(1000, "保存しました")
        ' mod_flg is cleared only on this path. Every earlier exit, including rejection by
        ' ue_preupdate, leaves it True.
        mod_flg = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' データの出力処理
    ''' </summary>
    Private Sub ue_export()
        ' The export reads the database through the work table rather than the sheet. It covers
        ' exactly the displayed customers in display order, but shows stored values, so unsaved
        ' edits are exported only if the user saves first.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Exit Sub
        End If

        '更新していれば、保存の確認
        If mod_flg Then
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                          MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If

        'ワークファイルにデータを作成
        If Not CreateWorkData() Then Exit Sub

        Dim data As String
        data = ""
        ' Each alias names an output column. The kind flags and dmejectflg become a circle mark or
        ' empty text, and m_priority supplies the priority name instead of the code.
        data = "SELECT Customer.Customer_name ""お客様名"", Customer.Customer_kana ""ｶﾅ"", Customer.Customer_name2 ""様方/会社名"", " + vbCrLf
        data += "Customer.Customer_zip ""郵便番号"", Customer.Customer_add1 ""県"", Customer.Customer_add2 ""住所1"", " + vbCrLf
        data += "Customer.Customer_add3 ""住所2"", Customer.Customer_tel ""電話番号"", Customer.Customer_fax ""FAX番号"", " + vbCrLf
        data += "Customer.Customer_tel2 ""その他連絡先"", Customer.Customer_keitai ""携帯番号"", Customer.Customer_email ""e-mail"", " + vbCrLf
        data += "CASE ISNULL(Customer.send_flg, '') WHEN '1' THEN '○' ELSE '' END ""依頼主"", " + vbCrLf
        data += "CASE ISNULL(Customer.receive_flg, '') WHEN '1' THEN '○' ELSE '' END ""届け先"", " + vbCrLf
        data += "CASE ISNULL(Customer.seikyu_flg, '') WHEN '1' THEN '○' ELSE '' END ""請求先"", " + vbCrLf
        data += "Customer.cust_bunrui ""お客様分類1"", Customer.cust_bunrui2 ""お客様分類2"", m_priority.priority_name ""重要度"", Customer.priority_comment ""重要度メモ"", " + vbCrLf
        data += "CASE ISNULL(Customer.dmejectflg, '') WHEN '1' THEN '○' ELSE '' END ""DM不要"", "
        data += "Customer.cust_memo ""メモ1"", Customer.cust_memo2 ""メモ2"", Customer.Customer_id ""お客様番号"" " + vbCrLf
        data += "FROM w_cust_print LEFT OUTER JOIN Customer ON w_cust_print.company_cd = Customer.company_cd AND " + vbCrLf
        data += "w_cust_print.Customer_id = Customer.Customer_id LEFT OUTER JOIN m_priority ON " + vbCrLf
        data += "Customer.company_cd = m_priority.company_cd AND Customer.priority_cd = m_priority.priority_cd " + vbCrLf
        data += "WHERE (w_cust_print.company_cd = '" & ClsGloval.gs_company & "') AND " + vbCrLf
        ' SYSTEM_USER keeps only the rows this database login wrote in CreateWorkData. ORDER BY
        ' autoid restores the sheet's row order.
        data += "(w_cust_print.sysuser = SYSTEM_USER) " + vbCrLf
        data += "ORDER BY w_cust_print.autoid"

        Dim rec_name As String
        rec_name = ""
        rec_name = "お客様データ"

        Try
            Dim ClsExp As New cmn.ClsExport
            Dim Ds As New DataSet
            If Not MySqlSelect(data, Ds, True) Then
                Ds.Dispose()
                Exit Sub
            End If
            ' ExportExcel is given the first table of the dataset. A False result is reported as a
            ' failed export.
            If Not ClsExp.ExportExcel(Ds, 0, rec_name, True) Then
                MessageBox.Show("データ出力に失敗しました。")
                Ds.Dispose()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
        End Try

    End Sub

#Region "切り替え処理"
    '-------------------コントロールと処理の振り分け　ここから-------------------
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        ue_detail_delete()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_cust_add.Click
        ue_cust_add()
    End Sub

    ''' <summary>
    ''' 郵便ラベルの印刷
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click

        ' Builds an in-memory table from the sheet rather than the database, so the label preview
        ' shows what is on screen, including unsaved edits.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("抽出データはありません。")
        Else

            Dim Ds As New DataSet                           'データセット
            Dim datatbl As New DataTable
            Dim Dt As New DataTable
            ' Only the column names and types of Ds_kihon.CustomerDataTable are copied into
            ' datatbl. Dt itself stays empty.
            Dt = New Ds_kihon.CustomerDataTable

            For Each hwk As DataColumn In Dt.Columns
                datatbl.Columns.Add(hwk.ColumnName, hwk.DataType)
            Next

            Dim dlg As New progressform
            dlg.Pgbar.Maximum = fps_list.RowCount - 1
            dlg.Pgbar.Minimum = 0
            dlg.Is_syori = "データを作成中..."
            dlg.Show()
            dlg.Refresh()
            Application.DoEvents()

            Ds.Tables.Add(datatbl)
            For i As Long = 0 To fps_list.RowCount - 1
                Dim Dr As DataRow = datatbl.NewRow
                ' Customer_id receives the six-digit padded text from column 19, not the raw id
                ' from column 20.
                Dr("Customer_id") = fps_list.Cells(i, 19).Value
                Dr("Customer_name") = fps_list.Cells(i, 1).Value
                Dr("Customer_zip") = fps_list.Cells(i, 4).Value
                Dr("Customer_add1") = fps_list.Cells(i, 5).Value
                Dr("Customer_add2") = fps_list.Cells(i, 6).Value
                Dr("Customer_add3") = fps_list.Cells(i, 7).Value
                Dr("Customer_name2") = fps_list.Cells(i, 2).Value
                Dr("keisyo") = fps_list.Cells(i, 22).Value
                Dr("Customer_kana") = fps_list.Cells(i, 3).Value

                datatbl.Rows.Add(Dr)
                ' The bar's maximum is RowCount minus 1, so the value reaches it on the last row.
                ' Repaint and DoEvents run only on rows 0, 20, 40 and so on, which keeps the
                ' window responsive without doing it on every row.
                dlg.Pgbar.Value = i
                If i Mod 20 = 0 Then
                    dlg.Refresh()
                    Application.DoEvents()
                End If
            Next

            dlg.Close()
            dlg.Dispose()

            Dim FrmPreview As New Frm_Preview
            FrmPreview.w_title = "バーコードラベル印刷－お客様"
            FrmPreview.list_name = "BarcodeCustomer"
            FrmPreview.ds = Ds
            FrmPreview.ShowDialog()
            FrmPreview.Dispose()

        End If
    End Sub

    Private Sub cb_export_Click(sender As Object, e As EventArgs) Handles cb_export.Click
        'データ出力処理
        ue_export()
    End Sub

    Private Sub cb_meibo_Click(sender As Object, e As EventArgs) Handles cb_meibo.Click
        ' Opens the condition dialog first. The work table is filled only after the dialog is
        ' accepted, and the dialog's ibln_page flag chooses between the CustMeibo and CustMeibo2
        ' layouts. The button is enabled only while rb_irai is selected.
        Dim PrevForm As String

        '条件入力画面へ
        Dim FrmCondition As New Frm_con_meibo
        FrmCondition.ShowDialog()
        If FrmCondition.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        PrevForm = ""       'Form Name for preview
        If FrmCondition.ibln_page Then
            PrevForm = "995"
        Else
            PrevForm = "992"
        End If
        FrmCondition.Dispose()

        'ワークファイルにデータを作成
        If Not CreateWorkData() Then Exit Sub

        Dim FrmPreview As New Frm_Preview
        FrmPreview.w_title = "お客様名簿印刷"
        If PrevForm = "995" Then
            FrmPreview.list_name = "CustMeibo"
        Else
            FrmPreview.list_name = "CustMeibo2"
        End If
        FrmPreview.ShowDialog()
        FrmPreview.Dispose()

    End Sub

#End Region

#Region "フォーム内 Enter処理等"

    ''' <summary>
    ''' Maps Enter to no action in the grid's input map while the grid or its editor has focus. This
    ''' stops the sheet's own Enter movement so fp_list_KeyDown decides where the cursor goes.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim inp As New FarPoint.Win.Spread.InputMap
        inp = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inp.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' Only the button in column 0 opens the detail form, for the raw id in column 20 of that
        ' row. After reloading, the same row index is scrolled to the top and made active.
        If e.Column <> 0 Then Exit Sub
        '更新していれば、保存の確認
        If mod_flg Then
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認",
                          MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If

        'お客様詳細へ移る
        Dim FrmCustDetail As New Frm_cust
        FrmCustDetail.il_custid = CStr(fps_list.Cells(e.Row, 20).Value)
        FrmCustDetail.ParentFrm = EnumParentFrm.Customer
        FrmCustDetail.CustKbn = EnumCustomerKbn.All
        FrmCustDetail.RowStatus = EnumRowStatus.ModifyRow
        FrmCustDetail.ShowDialog()
        FrmCustDetail.Dispose()


        '再取得
        ue_query()

        '選択している行にジャンプ
        fp_list.SetViewportTopRow(0, e.Row)
        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '行ヘッダモード
        If e.RowHeader Then
            Exit Sub
        End If

        '列ヘッダモード
        If e.ColumnHeader Then
            ' tags is assigned at load by ColumnConditionSet. Ctrl plus a right click on a column
            ' header opens the column visibility menu built by CreateHeader.
            If tags Is Nothing Then Exit Sub
            If My.Computer.Keyboard.CtrlKeyDown Then
                If e.Button = MouseButtons.Right Then '右ボタンが押されているか調べる
                    Me.cms_header.Show(fp_list, New Point(e.X, e.Y))
                End If
            End If
            Exit Sub
        End If

        '行選択モード
        'sSheeetを選択行にあわせて変更する
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Also attached to the cell editor's KeyDown by EditModeOn, so Enter moves the cursor both
    ''' while editing and while not editing.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Dim keydata As Keys = e.KeyData
        Select Case keydata
            Case Keys.Enter
                fp_list.EditMode = False '編集モード終了
                Dim row As Integer = fps_list.ActiveRowIndex
                Dim col As Integer = fps_list.ActiveColumnIndex
                Dim rowmax As Integer = fps_list.RowCount - 1
                ' On the last row's last editable column the cursor stays put. Otherwise Enter
                ' moves one column right, and from column_maxNo it wraps, so from row 2 column 18
                ' Enter goes to row 3 column 1.
                If row = rowmax And col = column_maxNo Then
                ElseIf col = column_maxNo Then
                    row += 1
                    col = 1
                Else
                    col += 1
                End If
                fps_list.SetActiveCell(row, col)
                'ロックされたセルは飛ばす（最終セルでは止まる）
                If fps_list.Cells(row, col).Locked AndAlso Not (row = rowmax And col = column_maxNo) Then Call fp_list_KeyDown(sender, e)
        End Select
    End Sub

    '日付とCOMBOのときdropdownをうまくコントロールする
    '編集モード終了
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' Removes the handler EditModeOn attached to the editor, so each edit session has exactly
        ' one handler.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        With fp_list.ActiveSheet
            If .ActiveRowIndex < 0 OrElse .ActiveColumnIndex < 0 Then Exit Sub

            Select Case .ActiveColumnIndex
                Case 0, 19

                Case Else
                    ' Columns 0 and 19 never mark a row. For any other column, a value different
                    ' from OriginalVal sets mod_flg and puts 1 in the row's column 21, which
                    ' ue_update and ue_preupdate read.
                    If OriginalVal <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                        mod_flg = True
                        fps_list.Cells(.ActiveRowIndex, 21).Value = 1
                    End If
            End Select

            If .ActiveColumnIndex = 17 Then
                '重要度が変更されれば、行の色も変更
                Try
                    ' IndexOf gives the chosen code's position in ListPriority, and the same
                    ' position in ListPriority_Color gives its color; a code at index 2 uses
                    ' ListPriority_Color(2). A code that is not found gives -1, and the exception
                    ' leaves the row color unchanged.
                    fps_list.Rows(.ActiveRowIndex).BackColor = ColorTranslator.FromHtml(ListPriority_Color(ListPriority.IndexOf(fps_list.Cells(.ActiveRowIndex, 17).Value)))
                Catch ex As Exception

                End Try

                '重要度メモの制御
                If fps_list.Cells(.ActiveRowIndex, 17).Value <> Nothing AndAlso fps_list.Cells(.ActiveRowIndex, 17).Value <> "" Then
                    fps_list.Cells(.ActiveRowIndex, 18).Locked = False
                Else
                    fps_list.Cells(.ActiveRowIndex, 18).Locked = True
                End If
            End If
        End With
    End Sub

    '編集モードスタート
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        'イベントハンドラの追加
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim fps As SheetView = fp_list.ActiveSheet

        ' Sets the input mode by column: IME off for zip, phone and fax; hiragana for names,
        ' addresses, memos and priority; half-width katakana for the kana column.
        Select Case fps.ActiveColumnIndex
            Case 4, 8, 9        '英数字だけ
                fp_list.EditingControl.ImeMode = ImeMode.Disable
            Case 1, 2, 5, 6, 7, 15, 16, 17      '全角入力
                fp_list.EditingControl.ImeMode = ImeMode.Hiragana
            Case 3
                fp_list.EditingControl.ImeMode = ImeMode.KatakanaHalf
        End Select

        '変更前の値を保持
        If fps.ActiveColumnIndex = 0 Or fps.ActiveColumnIndex = 19 Then Exit Sub
        OriginalVal = fps_list.Cells(fps.ActiveRowIndex, fps.ActiveColumnIndex).Value

    End Sub

    '詳細項目の表示切り替え
    Private Sub toolmenu_detail_Click(sender As Object, e As EventArgs) Handles toolmenu_detail.Click
        ' The text of cb_search records the current mode. Entering detail mode hides the
        ' simple-search controls, resets the radio choices to no filter and opens the condition
        ' dialog at once. Leaving it clears is_addwhere and reloads with the simple search.
        If cb_search.Text = "検索" Then
            cb_search.Text = "詳細検索"
            GroupBox1.Visible = False
            Panel3.Visible = False
            rb_nasi.Checked = True
            rb_all.Checked = True
            toolmenu_detail.Text = "検索"

            cb_search_ButtonClick(Nothing, Nothing)
        Else
            cb_search.Text = "検索"
            is_addwhere = ""
            GroupBox1.Visible = True
            Panel3.Visible = True
            toolmenu_detail.Text = "詳細検索"

            cb_search_ButtonClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub cb_search_ButtonClick(sender As Object, e As EventArgs) Handles cb_search.ButtonClick
        '再取得
        If cb_search.Text = "検索" Then
            ue_query()
        Else
            ' In detail mode the condition dialog produces the extra WHERE text. Cancelling clears
            ' is_addwhere without reloading, and OK stores the clause, takes back the shared
            ' object and reloads.
            Dim FrmSiborikomi As New Frm_siborikomi
            FrmSiborikomi.CustEnabled = True
            FrmSiborikomi.SetValue(ClsGloval)
            FrmSiborikomi.ShowDialog()
            If FrmSiborikomi.DialogResult <> Windows.Forms.DialogResult.OK Then
                FrmSiborikomi.Dispose()
                is_addwhere = ""
                Exit Sub
            End If

            is_addwhere = FrmSiborikomi.is_addwhere
            ClsGloval = FrmSiborikomi.GetValue
            FrmSiborikomi.Dispose()
            ue_query()
        End If
    End Sub


    Private Sub rb_nasi_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_nasi.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_irai_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_irai.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_todoke_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_todoke.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_seikyu_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_seikyu.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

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

    Private Sub txt_nos_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_nos.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_noe.Select()
        End If
    End Sub

    Private Sub txt_noe_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_noe.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub cbo_con2_KeyDown(sender As Object, e As KeyEventArgs) Handles cbo_con2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Focus()
        End If
    End Sub

    Private Sub rb_nasi_CheckedChanged(sender As Object, e As EventArgs) Handles rb_nasi.CheckedChanged
        ' CheckedChanged fires both for the button being cleared and for the one being set. The
        ' Checked test lets only the newly selected button change CustKbn.
        If DirectCast(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.All
            cb_meibo.Enabled = False
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_irai_CheckedChanged(sender As Object, e As EventArgs) Handles rb_irai.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.Irai
            ' The name-list button is enabled only for this choice. Every other kind choice
            ' disables it.
            cb_meibo.Enabled = True
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_todoke_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todoke.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.Todoke
            cb_meibo.Enabled = False
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_seikyu_CheckedChanged(sender As Object, e As EventArgs) Handles rb_seikyu.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            CustKbn = EnumCustomerKbn.Seikyu
            cb_meibo.Enabled = False
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.All
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_tel_CheckedChanged(sender As Object, e As EventArgs) Handles rb_tel.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Tel
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_add_CheckedChanged(sender As Object, e As EventArgs) Handles rb_add.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Add
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Bunrui
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_no_CheckedChanged(sender As Object, e As EventArgs) Handles rb_no.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.No
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_memo_CheckedChanged(sender As Object, e As EventArgs) Handles rb_memo.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Memo
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui2.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            SearchKbn = EnumCustSearch.Bunrui2
            RbCheckedChanged()
        End If
    End Sub


    ''' <summary>
    ''' Clears all typed conditions, then shows only the input that matches SearchKbn, sets its IME
    ''' mode and moves focus to it. With no search item selected, focus goes straight to the search
    ''' button.
    ''' </summary>
    Private Sub RbCheckedChanged()
        '入力項目をクリアする
        txt_con.Text = ""
        txt_nos.Text = ""
        txt_noe.Text = ""

        Select Case SearchKbn
            Case EnumCustSearch.All         '入力できないようにする
                txt_con.Visible = False
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                cb_search.Focus()
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.KatakanaHalf
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Disable
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Add
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Bunrui
                txt_con.Visible = False
                cbo_con.Visible = True
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                cbo_con.Select()
            Case EnumCustSearch.No
                txt_con.Visible = False
                txt_nos.Visible = True
                txt_noe.Visible = True
                cbo_con.Visible = False
                lbl_to.Visible = True
                cbo_con2.Visible = False
                txt_nos.Select()
            Case EnumCustSearch.Memo
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = False
                txt_con.Select()
            Case EnumCustSearch.Bunrui2
                txt_con.Visible = False
                cbo_con.Visible = False
                txt_nos.Visible = False
                txt_noe.Visible = False
                lbl_to.Visible = False
                cbo_con2.Visible = True
                cbo_con2.Select()
        End Select
    End Sub

    'Noが変わらば、Noeも変わらせる
    Private Sub txt_nos_Leave(sender As Object, e As EventArgs) Handles txt_nos.Leave
        ' Copies the start number into the end box, so a search for a single number only needs the
        ' start box. A different end must be typed after leaving the start box.
        Me.txt_noe.Text = Me.txt_nos.Text
    End Sub

    ''' <summary>
    ''' The three code lists are loaded first because ue_query and the combo cell types depend on
    ''' them. Setting a radio button's Checked property runs its CheckedChanged handler, which also
    ''' calls RbCheckedChanged.
    ''' </summary>
    Private Sub InitialSetup()

        'お客様分類のコードをリストに格納（一覧のコンボボックスでも使用）
        GetBunrui()

        '重要度のコードをリストに格納（一覧のコンボボックスでも使用）
        GetPriority()

        'お客様分類２のコードをリストに格納（一覧のコンボボックスでも使用）
        GetBunrui2()

        rb_nasi.Checked = True
        cb_meibo.Enabled = False

        Dim hwk As String = ""
        ' The ini value chooses the initial search item: 0 for all, 1 for kana, 2 for name, 3 for
        ' phone. Blank or any other value falls back to all.
        GetIniFile("TYUMONSYO", "searchflg", hwk)
        If hwk = "" Or hwk = Nothing Then hwk = "0"
        Select Case hwk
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

        '行選択時の色を設定する
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        'スプレッドの場合
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'Enterキーを無効
        EnterKeyOff()

        '区分：0（ただし、カラム数を変更した時はこの№を修正する）
        fps_list.Columns(20).Visible = False
        fps_list.Columns(21).Visible = False

    End Sub

    ''' <summary>
    ''' お客様分類のコードをリストに格納（一覧のコンボボックスでも使用）
    ''' </summary>
    Private Sub GetBunrui()
        Dim data As String
        Dim Ds As New DataSet

        data = "Select cust_bunrui From m_cust_bunrui " + vbCrLf
        data += "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui"

        If Not MySqlSelect(data, Ds, True) Then Exit Sub

        ' An empty first entry is added to both the list and the combo so their indices stay
        ' aligned and index 0 means no filter. A failed query exits before this, leaving both
        ' empty.
        ListBunCd.Add("")
        cbo_con.Items.Add("")

        Dim k As Integer = 0

        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Dr As DataRow In Ds.Tables(0).Rows
                ListBunCd.Add(BlankCheckValue(Dr("cust_bunrui"), TypeS.Str))
                cbo_con.Items.Add(BlankCheckValue(Dr("cust_bunrui"), TypeS.Str))
            Next
        End If
        cbo_con.SelectedIndex = 0

        'スプレッドの場合
        Dim cbo As New ComboBoxCellType
        ' The sheet combo stores ItemData as the cell value and shows Items. Here both are the
        ' classification codes, so column 13 holds codes that ue_update writes back unchanged.
        cbo.EditorValue = EditorValue.ItemData        'データ値（Enable）
        cbo.ItemData = ListBunCd.ToArray        'データ値（Enable）
        cbo.Items = ListBunCd.ToArray          '表示値
        cbo.ListWidth = 250                    'ドロップダウンの幅
        fps_list.Columns(13).CellType = cbo

    End Sub

    ''' <summary>
    ''' 重要度のコードをリストに格納（一覧のコンボボックスでも使用）
    ''' </summary>
    Private Sub GetPriority()
        Dim data As String
        Dim Ds As New DataSet

        data = "Select priority_cd, priority_name, colorcd From m_priority " + vbCrLf
        data += "Where company_cd = '" & ClsGloval.gs_company & "' " + vbCrLf
        data += "Order By priority_cd"

        If Not MySqlSelect(data, Ds, True) Then Exit Sub

        ' The leading empty entries keep the three lists aligned with the ItemData and Items
        ' arrays of the column 17 combo.
        ListPriority.Add("")
        ListPriority_Name.Add("")
        ListPriority_Color.Add("")

        Dim k As Integer = 0

        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Dr As DataRow In Ds.Tables(0).Rows
                ListPriority.Add(BlankCheckValue(Dr("priority_cd"), TypeS.Str))
                ListPriority_Name.Add(BlankCheckValue(Dr("priority_name"), TypeS.Str))
                ListPriority_Color.Add(BlankCheckValue(Dr("colorcd"), TypeS.Str))
            Next
        End If

        'スプレッドの場合
        Dim cbo As New ComboBoxCellType
        ' Column 17 cells hold the priority code while showing the name. This is why ue_query can
        ' write codes into the column and EditModeOff can look them up in ListPriority.
        cbo.EditorValue = EditorValue.ItemData        'データ値（Enable）
        cbo.ItemData = ListPriority.ToArray        'データ値（Enable）
        cbo.Items = ListPriority_Name.ToArray          '表示値
        cbo.ListWidth = 250                    'ドロップダウンの幅
        fps_list.Columns(17).CellType = cbo

    End Sub

    ''' <summary>
    ''' お客様分類２のコードをリストに格納（一覧のコンボボックスでも使用）
    ''' </summary>
    Private Sub GetBunrui2()
        Dim data As String
        Dim Ds As New DataSet

        data = "Select cust_bunrui2 From m_cust_bunrui2 " + vbCrLf
        data += "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui2"

        If Not MySqlSelect(data, Ds, True) Then Exit Sub

        ' Same alignment rule as GetBunrui: the empty first entry in ListBunCd2 and cbo_con2 makes
        ' index 0 mean no filter.
        ListBunCd2.Add("")
        cbo_con2.Items.Add("")

        Dim k As Integer = 0

        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Dr As DataRow In Ds.Tables(0).Rows
                ListBunCd2.Add(BlankCheckValue(Dr("cust_bunrui2"), TypeS.Str))
                cbo_con2.Items.Add(BlankCheckValue(Dr("cust_bunrui2"), TypeS.Str))
            Next
        End If
        cbo_con2.SelectedIndex = 0

        'スプレッドの場合
        Dim cbo As New ComboBoxCellType
        cbo.EditorValue = EditorValue.ItemData        'データ値（Enable）
        cbo.ItemData = ListBunCd2.ToArray        'データ値（Enable）
        cbo.Items = ListBunCd2.ToArray          '表示値
        cbo.ListWidth = 250                    'ドロップダウンの幅
        fps_list.Columns(14).CellType = cbo

    End Sub

    ''' <summary>
    ''' Draws a combo item in the text color stored at the same index of ListPriority_Color. Index
    ''' -1 (the edit area), an empty color or an unparsable color falls back to the default
    ''' foreground.
    ''' </summary>
    Private Sub cmb_kamoku_DrawItem(sender As Object, e As DrawItemEventArgs)
        '枠を描く
        e.DrawFocusRectangle()
        '背景色を描く
        e.DrawBackground()
        'コンボボックスを取得
        Dim cmb As ComboBox = DirectCast(sender, ComboBox)

        Dim txt As String
        If e.Index > -1 Then
            txt = cmb.Items(e.Index).ToString
        Else
            txt = cmb.Text
        End If

        'コンボボックスのフォントサイズのフォントを作成
        Dim fnt As New Font(cmb.Font.FontFamily, cmb.Font.Size)
        'ブラシを作成
        Dim b As SolidBrush
        Try
            If e.Index > -1 Then
                If BlankCheckValue(ListPriority_Color(e.Index), TypeS.Str).ToString = "" Then
                    b = New SolidBrush(e.ForeColor)
                Else
                    b = New SolidBrush(ColorTranslator.FromHtml(ListPriority_Color(e.Index)))
                End If
            Else
                b = New SolidBrush(e.ForeColor)
            End If
        Catch ex As Exception
            b = New SolidBrush(e.ForeColor)
        End Try

        '真ん中に描画できるように調整
        Dim f As Single = (e.Bounds.Height - e.Graphics.MeasureString(txt, fnt).Height) / 2
        '描く
        e.Graphics.DrawString(txt, fnt, b, e.Bounds.X, e.Bounds.Y + f)

        fnt.Dispose()
        b.Dispose()

        '枠を描く
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' ワークファイルにデータを作成する
    ''' </summary>
    Private Function CreateWorkData() As Boolean
        'progressformクラスのオブジェクトの生成
        Dim dlg As New progressform
        ' Replaces this login's work rows for the company with one row per displayed customer,
        ' numbered in sheet order, inside one transaction. Returns True only after commit. On any
        ' failure it closes the progress dialog and returns False, so callers stop.
        dlg.Pgbar.Maximum = fps_list.RowCount - 1
        dlg.Pgbar.Minimum = 0
        dlg.Is_syori = "データを作成中..."
        dlg.Show()
        dlg.Refresh()
        Application.DoEvents()

        Dim st As String
        Dim pa() As String = {"", "", ""}
        Dim va() As String = {"", "", ""}
        Dim SqlConnection1 As New OleDbConnection

        If Not MSSSqlConnect(SqlConnection1, True) Then
            dlg.Close()
            dlg.Dispose()
            Return False
        End If

        Dim tx As OleDbTransaction           'トランザクションオブジェクトの生成
        Try
            SqlConnection1.Open()
            '正常に接続された場合の処理
        Catch ex As Exception
            '正常に接続されなかった場合の処理
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            dlg.Close()
            dlg.Dispose()
            Return False
        End Try
        'トランザクションの開始の宣言
        tx = SqlConnection1.BeginTransaction()
        Try
            'gcs_companyでワークファイルを消去
            st = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
            pa(0) = "@com" : va(0) = ClsGloval.gs_company
            If Not ParmExecuteTranSaction(st, pa, va, SqlConnection1, tx, True) Then
                tx.Rollback()
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                dlg.Close()
                dlg.Dispose()
                Return False
            End If

            '新規にデータを挿入
            Dim ino As Long = 1
            ' Each sheet row becomes one insert with autoid 1, 2, 3 and so on in sheet order, so
            ' the third row gets 3. kbn is always '1'. The raw id comes from column 20.
            For ln As Integer = 0 To fps_list.RowCount - 1
                Dim Customer_id As String = fps_list.Cells(ln, 20).Value
                st = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn, autoid ) " + vbCrLf
                st += "Values ( SYSTEM_USER, ?, ?, '1', ? )"
                pa(0) = "@Customer_id" : va(0) = Customer_id.ToString
                pa(1) = "@company_cd" : va(1) = ClsGloval.gs_company
                ' ino is a Long assigned into the string array, so it is passed as its text form.
                pa(2) = "@autoid" : va(2) = ino
                ino += 1
                If Not ParmExecuteTranSaction(st, pa, va, SqlConnection1, tx, True) Then
                    tx.Rollback()
                    If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                    dlg.Close()
                    dlg.Dispose()
                    Return False
                End If

                'Progressバーの表示
                dlg.Pgbar.Value = ln
                If ln Mod 20 = 0 Then
                    dlg.Refresh()
                    Application.DoEvents()
                End If
            Next

            ' All inserts and the delete commit together. A failure rolls back everything,
            ' including the delete, so the previous work rows remain.
            tx.Commit()
            '正常に追加された場合の処理
        Catch ex As Exception
            '正常に追加されなかった場合の処理
            tx.Rollback()
            MessageBox.Show(ex.Message)
            dlg.Close()
            dlg.Dispose()
            Return False
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

        'データベースへの接続を終了
        SqlConnection1.Dispose()
        dlg.Close()
        dlg.Dispose()
        Return True

    End Function

#End Region

End Class
