' Edits the payments recorded against one order or invoice, keyed by company, seikyu_no and
' seikyu_reg_dt, which must be set before the form loads because Load queries with them at once.
' Load binds the payment-code combo and a footer calculation into the grid template, then reads
' the header (customer, date, billed amount) and the payment rows in one transaction. Saving
' validates the rows, writes the header's payment total and confirm flag, then inserts or updates
' each modified grid row, numbering new rows from the stored maximum row_no. The delete buttons
' remove all payments or one row and reset or recompute the header total. The hashtable ht holds a
' snapshot of the panel controls, which the close check and the header save compare against.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports GrapeCity.Win.MultiRow

''' <summary>
''' Grid rows tell stored from unsaved payments by the row_no cell: blank means not yet in
''' t_jutyu_nyukin, so a save inserts it; a value means a save updates that stored row.
''' </summary>
Public Class Frm_nyukin_meisai_jutyu
    ''' <summary>
    ''' Both colors start empty and are filled by GetSelectionColor in InitialSetup before they are
    ''' applied to the grid's selection style.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color

    ''' <summary>
    ''' Footer calculation for the unpaid balance: billed amount minus the sum of payments, both
    ''' read from the first column footer section.
    ''' </summary>
    Private Class MinyukinCalculation
        Implements ICalculation

        ''' <summary>
        ''' Example: seikyu_amount 108,000 and nyukin_gokei 50,000 give 58,000; with no payments
        ''' entered the result equals the billed amount.
        ''' </summary>
        Public Function Calculate(ByVal context As CalculationContext) As Object Implements ICalculation.Calculate
            Dim seikyu_obj As Object = context.GcMultiRow.ColumnFooters(0)("seikyu_amount").Value
            Dim nyukin_obj As Object = context.GcMultiRow.ColumnFooters(0)("nyukin_gokei").Value

            ' Going through Decimal before Int64 lets numeric strings and decimals convert;
            ' Convert.ToInt64 on a Decimal rounds to the nearest whole number, ties to even.
            Dim seikyu As Long = Convert.ToInt64(Convert.ToDecimal(BlankCheckValue(seikyu_obj, TypeS.Num)))
            Dim nyukin As Long = Convert.ToInt64(Convert.ToDecimal(BlankCheckValue(nyukin_obj, TypeS.Num)))

            Dim anscal As Long = seikyu - nyukin

            Return anscal
        End Function

        ''' <summary>
        ''' The calculation keeps no state, so a new instance is an exact copy.
        ''' </summary>
        Public Function Clone() As Object Implements ICalculation.Clone
            Return New MinyukinCalculation
        End Function
    End Class

    '画面項目状態管理用
    Dim ht As New Hashtable

    ' Grid rows given a new row_no by the save under way.
    Dim new_rows As New List(Of Integer)

    '請求№
    Dim seikyu_no_ As Long
    ''' <summary>
    ''' Key part of the order being edited; every query, update and delete in the form filters on
    ''' this together with seikyu_reg_dt and the company code.
    ''' </summary>
    Public Property seikyu_no() As Long
        Get
            Return seikyu_no_
        End Get
        Set(ByVal value As Long)
            seikyu_no_ = value
        End Set
    End Property

    '請求登録日時
    Dim seikyu_reg_dt_ As DateTime
    ''' <summary>
    ''' Second key part; it is always sent to the database formatted to milliseconds, so it must
    ''' match the stored jutyu_reg_dt to that precision.
    ''' </summary>
    Public Property seikyu_reg_dt() As DateTime
        Get
            Return seikyu_reg_dt_
        End Get
        Set(ByVal value As DateTime)
            seikyu_reg_dt_ = value
        End Set
    End Property

    ''' <summary>
    ''' Closing raises FormClosing, which offers to save unsaved changes and can cancel the close.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        ue_detail_delete()
    End Sub

    ''' <summary>
    ''' The Boolean from ue_update is not needed here; failures are already reported to the user
    ''' inside it.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_detail_add_Click(sender As Object, e As EventArgs) Handles cb_detail_add.Click
        ue_detail_add()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    '画面項目に変更があるかチェック
    Private Function CheckEdit(o As Object) As Boolean
        ' Returns False as soon as one control differs from the value CheckOrginal stored under
        ' its Name, searching Panels and GroupBoxes recursively; True means nothing changed. It
        ' relies on CheckOrginal having run on the same container so every key exists.
        Try
            For Each c As Object In o.Controls
                ' Matching is on the exact runtime type name, so a control of any other type,
                ' including a subclass with a different name, is never compared.
                Select Case c.GetType.Name

                    Case "ExTextBox"
                        ' Late-bound comparison of the stored Object with the current value,
                        ' possible because the snapshot keeps each value as its own type.
                        If ht(c.name.ToString) <> c.text Then
                            Return False
                        End If
                    Case "CheckBox", "GcCheckBox"
                        If ht(c.name.ToString) <> c.checked Then
                            Return False
                        End If
                    Case "RadioButton"
                        If ht(c.name.ToString) <> c.checked Then
                            Return False
                        End If
                    Case "ComboBox"
                        ' A ComboBox is compared by SelectedIndex, so picking another item counts
                        ' as a change even if its text is the same.
                        If ht(c.name.ToString) <> c.SelectedIndex Then
                            Return False
                        End If

                    Case "Panel"
                        If CheckEdit(c) = False Then Return False

                    Case "GroupBox"
                        If CheckEdit(c) = False Then Return False

                    Case "MaskedTextBox"
                        If ht(c.name.ToString) <> c.text Then
                            Return False
                        End If

                    ' Labels count too; ue_query_h fills them before taking the snapshot, so a
                    ' fresh load still compares equal.
                    Case "Label"
                        If ht(c.name.ToString) <> c.text Then
                            Return False
                        End If

                End Select
            Next
        Finally

        End Try
        Return True
    End Function

    '初期値の設定
    Private Sub CheckOrginal(ByVal o As Object)
        ' Records the current value of each supported control under its Name, overwriting earlier
        ' entries, so each call sets a new baseline for CheckEdit. Two controls sharing a Name in
        ' different containers would share one entry.
        Try
            For Each c As Object In o.Controls
                Select Case c.GetType.Name
                    Case "ExTextBox"
                        If ht.ContainsKey(c.name) = False Then
                            ht.Add(c.name.ToString, c.text)
                        Else
                            ht(c.name) = c.text
                        End If
                    Case "CheckBox", "GcCheckBox"
                        If ht.ContainsKey(c.name) = False Then
                            ht.Add(c.name.ToString, c.checked)
                        Else
                            ht(c.name) = c.checked
                        End If
                    Case "RadioButton"
                        If ht.ContainsKey(c.name) = False Then
                            ht.Add(c.name.ToString, c.checked)
                        Else
                            ht(c.name) = c.checked
                        End If
                    Case "ComboBox"
                        If ht.ContainsKey(c.name) = False Then
                            ht.Add(c.name.ToString, c.SelectedIndex)
                        Else
                            ht(c.name) = c.SelectedIndex
                        End If

                    Case "Panel"
                        CheckOrginal(c)

                    Case "GroupBox"
                        CheckOrginal(c)

                    Case "MaskedTextBox"
                        If ht.ContainsKey(c.name) = False Then
                            ht.Add(c.name.ToString, c.text)
                        Else
                            ht(c.name) = c.text
                        End If
                    Case "Label"
                        If ht.ContainsKey(c.name) = False Then
                            ht.Add(c.name.ToString, c.text)
                        Else
                            ht(c.name) = c.text
                        End If
                End Select
            Next
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Asks only when the panel or the grid has changed; the default button is No. No closes
    ''' without saving, Yes saves and keeps the form open if the save fails.
    ''' </summary>
    Private Sub Frm_nyukin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim dialogres As DialogResult

        If CheckEdit(pnl_main) = False OrElse mr_list.Modified = True Then
            dialogres = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", _
                                        "保存の確認", _
                                         MessageBoxButtons.YesNo, MessageBoxIcon.None, _
                                         MessageBoxDefaultButton.Button2)
            Select Case dialogres
                ' An empty Yes case falls through to the save below the Select.
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.No
                    Return
            End Select

            ' ue_update returns False on validation or database failure, so cancelling here lets
            ' the user correct the data instead of losing it.
            If ue_update() = False Then
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ctrl+S saves; the modifier must be exactly Control, so Ctrl+Shift+S does nothing.
    ''' </summary>
    Private Sub Frm_nyukin_meisai_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S Then
            If e.Modifiers = Keys.Control Then
                Me.cb_update.Focus()
                ue_update()
            End If
        End If
    End Sub

    Private Sub Frm_nyukin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Enter is rebound from its default action to moving to the next cell, for row-by-row
        ' entry.
        mr_list.ShortcutKeyManager.Unregister(Keys.Enter)
        mr_list.ShortcutKeyManager.Register(SelectionActions.MoveToNextCell, Keys.Enter)

        ' InitialSetup replaces the grid template and sets the row count, so it has to run before
        ' ue_query fills rows into the grid.
        Me.InitialSetup()
        ue_query()
    End Sub

    ''' <summary>
    ''' Reads header then detail inside one transaction on its own connection; any failure rolls
    ''' back and leaves the form showing whatever was filled so far, and the connection is closed
    ''' and disposed in Finally.
    ''' </summary>
    Private Sub ue_query()
        Dim con As OleDb.OleDbConnection = New OleDb.OleDbConnection

        If MSSSqlConnect(con, True) = False Then
            Exit Sub
        End If

        Try
            con.Open()
        Catch ex As Exception
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        Dim tx As OleDb.OleDbTransaction
        tx = con.BeginTransaction

        Try
            If ue_query_h(con, tx) = False Then
                tx.Rollback()
                Exit Sub
            End If

            If ue_query_d(con, tx) = False Then
                tx.Rollback()
                Exit Sub
            End If
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Fills the header labels and the confirm checkbox, places the billed amount in the grid
    ''' footer, and takes the baseline snapshot of pnl_main.
    ''' </summary>
    Private Function ue_query_h(ByVal con As OleDb.OleDbConnection, _
                               ByVal tx As OleDb.OleDbTransaction) As Boolean
        Dim Sql As String = ""
        Dim myds As New DataSet


        ' nebiki_amount is a constant 0 column, and uriage_amount sums the order's detail amounts
        ' through a correlated subquery, with isnull making an order without details give 0.
        Sql = "SELECT t_jutyu_h.jutyu_no, t_jutyu_h.seikyu_dt, t_jutyu_h.nyukin_kakutei_flg, " & vbCrLf
        Sql &= "0 nebiki_amount, Customer.Customer_name, " & vbCrLf
        Sql &= "isnull(	( SELECT SUM(isnull(s.amount,0)) FROM t_jutyu_d s " & vbCrLf
        Sql &= "WHERE ( s.company_cd = t_jutyu_h.company_cd ) and ( s.jutyu_no = t_jutyu_h.jutyu_no ) and " & vbCrLf
        Sql &= "( s.jutyu_reg_dt = t_jutyu_h.jutyu_reg_dt ) ) ,0) as uriage_amount, " & vbCrLf
        Sql &= "t_jutyu_h.tax as tax " & vbCrLf

        ' The left join keeps the header row even when no matching customer exists; the name then
        ' comes back null.
        Sql &= "FROM t_jutyu_h LEFT OUTER JOIN Customer ON t_jutyu_h.company_cd = Customer.company_cd AND " & vbCrLf
        Sql &= "t_jutyu_h.customer_id = Customer.Customer_id " & vbCrLf

        Sql &= "WHERE t_jutyu_h.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        Sql &= "t_jutyu_h.jutyu_no = " & Me.seikyu_no_.ToString & " AND " & vbCrLf
        ' The registration time is matched as a string to millisecond precision.
        Sql &= "t_jutyu_h.jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"

        If MySqlSelectTransaction(Sql, myds, con, tx) = False Then
            Return False
        Else
            ' With no matching header the labels keep their designer values, but the snapshot is
            ' still taken and True returned.
            If myds.Tables(0).Rows.Count > 0 Then
                For Each rec As DataRow In myds.Tables(0).Rows
                    ' 請求先名
                    lbl_seikyu_name.Text = BlankCheckValue(rec("Customer_name"))
                    '請求日
                    If rec("seikyu_dt").ToString <> Nothing Then
                        ' A null seikyu_dt gives an empty string, which equals Nothing in VB
                        ' string comparison, so the label is left unchanged.
                        lbl_seikyu_dt.Text = Convert.ToDateTime(rec("seikyu_dt")).ToString("yyyy/MM/dd")
                    End If
                    '請求№
                    lbl_seikyu_no.Text = Convert.ToInt64(rec("jutyu_no")).ToString("000000")

                    '入金確定
                    If BlankCheckValue(rec("nyukin_kakutei_flg")) = "1" Then
                        chk_nyukin_kakutei_flg.Checked = True
                    Else
                        chk_nyukin_kakutei_flg.Checked = False
                    End If

                    '請求金額

                    Dim seikyu_amount As Long = 0
                    ' Billed amount = detail total − discount (always 0 here) + tax, e.g. 100,000
                    ' − 0 + 8,000 = 108,000.
                    seikyu_amount = Convert.ToInt64(rec("uriage_amount")) - Convert.ToInt64(rec("nebiki_amount")) + Convert.ToInt64(rec("tax"))

                    ' Shown with a leading backslash character and thousands grouping, e.g.
                    ' \108,000.
                    lbl_seikyu_amount.Text = "\" + seikyu_amount.ToString("#,##0")

                    ' This footer cell is the billed side of MinyukinCalculation, so the balance
                    ' is correct only after this line runs.
                    Me.mr_list.ColumnFooters(0).Cells("seikyu_amount").Value = seikyu_amount

                Next
            End If

            ' Taken after all labels and the checkbox are filled so that CheckEdit reports no
            ' change right after loading.
            Call CheckOrginal(pnl_main)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Declared As Object but only returns Booleans; callers compare the result with False.
    ''' </summary>
    Private Function ue_query_d(ByVal con As OleDb.OleDbConnection, _
                                   ByVal tx As OleDb.OleDbTransaction) As Object

        Dim Sql As String = ""
        Dim myds As New DataSet
        Dim rec_cnt As Integer

        Sql = "SELECT t_jutyu_nyukin.row_no, t_jutyu_nyukin.nyukin_dt, t_jutyu_nyukin.nyukin_cd,  " & vbCrLf
        Sql &= "t_jutyu_nyukin.nyukin_amount, t_jutyu_nyukin.biko FROM t_jutyu_nyukin " & vbCrLf
        Sql &= "WHERE t_jutyu_nyukin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        Sql &= "t_jutyu_nyukin.jutyu_no = " & Me.seikyu_no_.ToString & " AND " & vbCrLf
        Sql &= "t_jutyu_nyukin.jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "' " & vbCrLf
        ' Rows come sorted by date, code and row_no, so grid order is not row_no order.
        Sql &= "ORDER BY t_jutyu_nyukin.nyukin_dt, t_jutyu_nyukin.nyukin_cd, t_jutyu_nyukin.row_no"


        If MySqlSelectTransaction(Sql, myds, con, tx) = False Then
            Return False
        Else
            rec_cnt = 0
            Me.mr_list.SuspendLayout()
            ' Resetting to one row clears earlier contents; each record then adds a row and writes
            ' to index rec_cnt, so n records leave n+1 rows with the last one blank.
            Me.mr_list.RowCount = 1
            If myds.Tables(0).Rows.Count > 0 Then
                For Each rec As DataRow In myds.Tables(0).Rows
                    '行追加
                    Me.mr_list.Rows.Add()
                    '入金方法
                    Me.mr_list.SetValue(rec_cnt, "nyukin_cd", BlankCheckValue(rec("nyukin_cd")))
                    '入金日
                    Me.mr_list.SetValue(rec_cnt, "nyukin_dt", rec("nyukin_dt"))
                    '入金額
                    Me.mr_list.SetValue(rec_cnt, "nyukin_amount", Convert.ToInt64(BlankCheckValue(rec("nyukin_amount"), TypeS.Num)))
                    '備考
                    Me.mr_list.SetValue(rec_cnt, "biko", BlankCheckValue(rec("biko")))

                    ' row_no is what later tells ue_update_d to update rather than insert, and
                    ' ue_detail_delete whether the database must be touched.
                    Me.mr_list.SetValue(rec_cnt, "row_no", BlankCheckValue(rec("row_no")))

                    rec_cnt += 1

                Next
            End If
            ' セルポジション
            mr_list.CurrentCellPosition = New CellPosition(mr_list.RowCount - 1, 0)

            mr_list.Select()
            Me.mr_list.ResumeLayout(True)
            ' Cleared after the programmatic fill so that only user edits mark the grid as changed
            ' for FormClosing and ue_update_h.
            Me.mr_list.Modified = False
            Return True
        End If

    End Function

    ''' <summary>
    ''' Rejects the save if any row other than the grid's new row has all four inputs empty (no
    ''' code, no date, zero amount, empty remark); the first such row is reported, e.g. index 2 as
    ''' row 3, and gets focus.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        Dim ansno As String
        For i As Integer = 0 To mr_list.RowCount - 1
            Dim nyukin_cd_ As String = BlankCheckValue(mr_list.GetValue(i, "nyukin_cd"))
            Dim nyukin_dt_ As String
            ' A missing date and an empty cell both compare equal to Nothing here, so either
            ' counts as no date.
            If mr_list.GetValue(i, "nyukin_dt") = Nothing Then
                nyukin_dt_ = Nothing
            Else
                nyukin_dt_ = Convert.ToDateTime(mr_list.GetValue(i, "nyukin_dt")).ToString("yyyy/MM/dd")
            End If

            Dim nyukin_amount_ As Long = Convert.ToInt64(BlankCheckValue(mr_list.GetValue(i, "nyukin_amount"), TypeS.Num))

            Dim biko As String = BlankCheckValue(mr_list.GetValue(i, "biko"))
            ansno = BlankCheckValue(mr_list.GetValue(i, "row_no"))

            '行追加直後のデータグリッドの行をチェックしない
            If mr_list.Rows(i).IsNewRow = True Then
            ElseIf nyukin_cd_ = "" AndAlso _
                    nyukin_dt_ = Nothing AndAlso _
                    nyukin_amount_ = 0 AndAlso _
                    biko = "" Then
                ' The row number shown is one-based.
                MessageBox.Show((i + 1).ToString & "行目：いずれかの項目を入力するか行を削除して下さい。", "確認")
                mr_list.CurrentCellPosition = New CellPosition(i, 0)
                mr_list.Select()
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Order is validation, connection, header update, detail writes, commit; the Boolean result
    ''' lets FormClosing decide whether to cancel.
    ''' </summary>
    Private Function ue_update() As Boolean

        If ue_preupdate() = False Then
            Return False
        End If

        Dim con As OleDb.OleDbConnection = New OleDb.OleDbConnection

        If MSSSqlConnect(con, True) = False Then
            Return False
        End If

        Try
            con.Open()
        Catch ex As Exception
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim tx As OleDb.OleDbTransaction
        tx = con.BeginTransaction

        Try
            If ue_update_h(con, tx) = False Then
                tx.Rollback()
                Return False
            End If

            If ue_update_d(con, tx) = False Then
                tx.Rollback()
                Return False
            End If

            tx.Commit()
            ' Clearing here after the commit leaves nothing for the Finally loop to undo, so
            ' committed row numbers stay in the grid.
            new_rows.Clear()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' A save that rolled back takes back the row numbers it gave, so the next save inserts
            ' those rows instead of updating rows that are not stored.
            For Each row As Integer In new_rows
                mr_list.SetValue(row, "row_no", Nothing)
            Next
            new_rows.Clear()
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Dispose()
        End Try

        ' Only reached on success; every failure path returns inside the Try, and the Finally
        ' still runs first.
        sWaitTime(1000, "保存しました")

        Return True
    End Function

    ''' <summary>
    ''' Writes the header only when the panel or grid changed. It runs before ue_update_d, which is
    ''' what clears mr_list.Modified, so grid edits are still visible to the test here.
    ''' </summary>
    Private Function ue_update_h(ByVal con As OleDb.OleDbConnection, _
                                 ByVal tx As OleDb.OleDbTransaction) As Boolean
        Dim Sql As String = ""
        Dim asParam(5) As String
        Dim asValue(5) As String

        If CheckEdit(pnl_main) = False OrElse mr_list.Modified = True Then
            '2015/10/20
            'ヘッダ部の金額を入力金額の合計と整合取らせる

            '入金額を上の行に取る
            Dim nyukin_amount_ As Long = Convert.ToInt64(BlankCheckValue(mr_list.ColumnFooters.Item(0).Cells("nyukin_gokei").Value, TypeS.Num))


            ' The checkbox is stored as the string flag "1" or "0", the same values ue_query_h
            ' reads back.
            Dim nyukin_kakutei_flg_ As String
            If chk_nyukin_kakutei_flg.Checked = True Then
                nyukin_kakutei_flg_ = "1"
            Else
                nyukin_kakutei_flg_ = "0"
            End If


            ' OleDb placeholders are positional, so the parameter arrays must stay in the same
            ' order as the question marks; the @ names only label them.
            Sql = "UPDATE t_jutyu_h SET nyukin_amount = ?, nyukin_kakutei_flg = ?, koshin_dt = ? " & vbCrLf
            Sql &= "WHERE company_cd = ? AND jutyu_no = ? AND jutyu_reg_dt = ?"

            asParam(0) = "@nyukin_amount"
            asValue(0) = nyukin_amount_.ToString
            asParam(1) = "@nyukin_kakutei_flg"
            asValue(1) = nyukin_kakutei_flg_
            asParam(2) = "@koshin_dt"
            ' Update times are stored to the second, while the key time is always matched to the
            ' millisecond.
            asValue(2) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
            asParam(3) = "@company_cd"
            asValue(3) = ClsGloval.gs_company
            asParam(4) = "@seikyu_no"
            asValue(4) = Me.seikyu_no_.ToString
            asParam(5) = "@seikyu_reg_dt"
            asValue(5) = Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff")

            ' The header total comes from the nyukin_gokei footer, so it reflects the grid's
            ' current rows, including ones not yet written.
            If ParmExecuteTranSaction(Sql, asParam, asValue, con, tx) = False Then
                Return False
            End If
        End If
        ' The snapshot is retaken even when nothing was written, so after a save CheckEdit reports
        ' the panel as unchanged.
        Call CheckOrginal(pnl_main)
        Return True

    End Function

    ''' <summary>
    ''' Reads the highest stored row_no once, then walks every grid row: modified rows without a
    ''' row_no are inserted with the next number, modified rows with one are updated by it. Example:
    ''' stored maximum 3 and two new rows give them 4 and 5.
    ''' </summary>
    Private Function ue_update_d(ByVal con As OleDb.OleDbConnection, _
                                 ByVal tx As OleDb.OleDbTransaction) As Boolean

        Dim Sql As String = ""
        Dim max_row As Integer
        Dim cnt As Integer = 0

        ' Runs inside the save transaction, so it sees rows this transaction has already written.
        If GetMaxRow(max_row, con, tx) = False Then
            MessageBox.Show("行番号の最大値の取得に失敗しました。")
            Return False
        End If
        max_row += 1

        While cnt < mr_list.RowCount

            ' Unmodified rows are skipped, which also skips the blank trailing row left by loading
            ' or adding.
            If mr_list.Rows(cnt).Modified = True Then
                Dim nyukin_dt_ As String
                If mr_list.GetValue(cnt, "nyukin_dt") = Nothing Then
                    nyukin_dt_ = Nothing
                Else
                    nyukin_dt_ = Convert.ToDateTime(mr_list.GetValue(cnt, "nyukin_dt")).ToString("yyyy/MM/dd")
                End If


                Dim asParam(9) As String
                Dim asValue(9) As String

                ' 行追加データの処理
                If BlankCheckValue(mr_list.GetValue(cnt, "row_no")).ToString = "" Then

                    Sql = "INSERT INTO t_jutyu_nyukin ( company_cd, jutyu_no, jutyu_reg_dt, row_no, nyukin_cd, nyukin_dt, " & vbCrLf
                    Sql &= "nyukin_amount, biko, toroku_dt, koshin_dt ) " & vbCrLf
                    Sql &= "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ? ) "
                    asParam(0) = "@company_cd"
                    asValue(0) = ClsGloval.gs_company
                    asParam(1) = "@seikyu_no"
                    asValue(1) = Me.seikyu_no_.ToString
                    asParam(2) = "@seikyu_reg_dt"
                    asValue(2) = Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff")
                    asParam(3) = "@row_no"
                    asValue(3) = max_row.ToString
                    asParam(4) = "@nyukin_cd"
                    asValue(4) = BlankCheckValue(mr_list.GetValue(cnt, "nyukin_cd"))
                    asParam(5) = "@nyukin_dt"
                    asValue(5) = nyukin_dt_
                    asParam(6) = "@nyukin_amount"
                    asValue(6) = Convert.ToInt64(BlankCheckValue(mr_list.GetValue(cnt, "nyukin_amount"), TypeS.Num)).ToString
                    asParam(7) = "@biko"
                    asValue(7) = BlankCheckValue(mr_list.GetValue(cnt, "biko"))
                    asParam(8) = "@toroku_dt"
                    asValue(8) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    asParam(9) = "@koshin_dt"
                    asValue(9) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    If ParmExecuteTranSaction(Sql, asParam, asValue, con, tx) = False Then
                        Return False
                    End If
                    ' The new number is written back so the next save updates this row instead of
                    ' inserting it again, and the index is recorded in new_rows so ue_update can
                    ' clear it if the transaction rolls back.
                    mr_list.SetValue(cnt, "row_no", max_row.ToString)
                    new_rows.Add(cnt)
                    max_row += 1

                Else
                    ' 元から存在するデータの処理
                    Sql = "UPDATE t_jutyu_nyukin SET nyukin_cd = ?, nyukin_dt = ?, nyukin_amount = ?, biko = ?, koshin_dt = ? " & vbCrLf
                    Sql &= "WHERE company_cd = ? AND jutyu_no = ? AND jutyu_reg_dt = ? AND row_no = ?"

                    asParam(0) = "@nyukin_cd"
                    asValue(0) = BlankCheckValue(mr_list.GetValue(cnt, "nyukin_cd"))
                    asParam(1) = "@nyukin_dt"
                    asValue(1) = nyukin_dt_
                    asParam(2) = "@nyukin_amount"
                    asValue(2) = Convert.ToInt64(BlankCheckValue(mr_list.GetValue(cnt, "nyukin_amount"), TypeS.Num)).ToString
                    asParam(3) = "@biko"
                    asValue(3) = BlankCheckValue(mr_list.GetValue(cnt, "biko"))
                    asParam(4) = "@koshin_dt"
                    asValue(4) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    asParam(5) = "@company_cd"
                    asValue(5) = ClsGloval.gs_company
                    asParam(6) = "@seikyu_no"
                    asValue(6) = Me.seikyu_no_.ToString
                    asParam(7) = "@seikyu_reg_dt"
                    asValue(7) = Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff")
                    asParam(8) = "@row_no"
                    asValue(8) = BlankCheckValue(mr_list.GetValue(cnt, "row_no"))

                    ' The row is found by row_no under the order key; the WHERE parameters follow
                    ' the SET parameters in the array to match placeholder order.
                    If ParmExecuteTranSaction(Sql, asParam, asValue, con, tx) = False Then
                        Return False
                    End If
                End If
            End If
            cnt += 1
        End While
        ' Reset only after all rows are written; any failure above returns first and leaves the
        ' grid marked as changed.
        mr_list.Modified = False
        Return True

    End Function


    ''' <summary>
    ''' Returns the highest row_no stored for this order through maxrow. MAX over no rows yields one
    ''' row with NULL, whose string form is empty and equals Nothing, so an order without payments
    ''' gives 0 and its first new row gets 1.
    ''' </summary>
    Private Function GetMaxRow(ByRef maxrow As Integer, _
                               ByVal con As OleDb.OleDbConnection, _
                               ByVal tx As OleDb.OleDbTransaction) As Boolean

        Dim Sql As String = ""
        Dim myds As New DataSet

        Sql = "SELECT MAX(row_no) as maxrow FROM t_jutyu_nyukin " & vbCrLf
        Sql &= "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        Sql &= "jutyu_no = " & Me.seikyu_no_.ToString & " AND " & vbCrLf
        Sql &= "jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"


        If MySqlSelectTransaction(Sql, myds, con, tx) = False Then
            Return False
        Else
            For Each rec As DataRow In myds.Tables(0).Rows
                If rec("maxrow").ToString <> Nothing Then
                    ' CInt limits row numbers to the Integer range.
                    maxrow = CInt(rec("maxrow"))
                Else
                    maxrow = 0
                End If
            Next
            Return True
        End If

    End Function

    ''' <summary>
    ''' After confirmation (default No), deletes every payment of the order and zeroes the header
    ''' amount and confirm flag in one transaction, then empties the grid. With seikyu_no 0 no
    ''' database work is done and only the grid is cleared.
    ''' </summary>
    Private Sub ue_delete()
        Dim dialogres = MessageBox.Show("現在表示している内容を削除します。よろしいですか？", _
                                        "削除の確認", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button2)
        ' dialogres is inferred as DialogResult from MessageBox.Show.
        If dialogres = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Any database failure exits before the grid is cleared, so the rows stay visible when
        ' nothing was deleted.
        If Me.seikyu_no_ <> 0 Then
            Dim con As OleDb.OleDbConnection = New OleDb.OleDbConnection

            If MSSSqlConnect(con, True) = False Then
                Exit Sub
            End If

            Try
                con.Open()
            Catch ex As Exception
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                MessageBox.Show("接続に失敗しました。")
                Exit Sub
            End Try

            Dim tx As OleDb.OleDbTransaction
            tx = con.BeginTransaction

            Try
                Dim Sql As String = ""

                Sql = "DELETE FROM t_jutyu_nyukin WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
                Sql &= "jutyu_no = " & Me.seikyu_no_.ToString & " AND "
                Sql &= "jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"

                If MySqlDeleteTransaction(Sql, con, tx) = False Then
                    tx.Rollback()
                    Exit Sub
                End If
                '2015/10/19
                '入金額の項目は消さないので0に戻す
                Sql = "UPDATE t_jutyu_h SET nyukin_amount = 0, nyukin_kakutei_flg = '0' WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
                Sql &= "jutyu_no = " & Me.seikyu_no_.ToString & " AND "
                Sql &= "jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"

                If MySqlUpdateTransaction(Sql, con, tx) = False Then
                    tx.Rollback()
                    Exit Sub
                End If

                tx.Commit()
            Catch ex As Exception
                tx.Rollback()
                MessageBox.Show(ex.Message)
                Exit Sub
            Finally
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                con.Dispose()
            End Try
        End If

        '行をそっとグリッドから消してあげる
        Me.mr_list.Rows.Clear()
        ' The header labels and the confirm checkbox are not reset here; only the grid is emptied.
        sWaitTime(1000, "削除しました")

    End Sub

    ''' <summary>
    ''' Adds a row and puts the cursor on its first cell; the row has no row_no, so the next save
    ''' inserts it.
    ''' </summary>
    Private Sub ue_detail_add()
        Me.mr_list.Rows.Add()
        Dim i As Integer

        i = mr_list.RowCount - 1
        ' セルポジション 
        mr_list.CurrentCellPosition = New CellPosition(i, 0)
    End Sub

    ''' <summary>
    ''' Deletes the current row after confirmation, from the grid and, if it has a row_no, from the
    ''' database, then rewrites the header payment total from the footer.
    ''' </summary>
    Private Sub ue_detail_delete()
        Dim row As Integer
        '一件もない時にボタンを押されるとエラーになるため
        If Me.mr_list.RowCount <= 0 Then
            Exit Sub
        End If
        ' The current row is highlighted so the confirmation message can point at it.
        row = mr_list.CurrentRow.Index
        mr_list.Rows(row).Selected = True

        Dim DialogRes As DialogResult
        DialogRes = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)


        If DialogRes = Windows.Forms.DialogResult.Yes Then
            Dim Sql As String
            Dim ansno As String = Nothing

            ' まず変数に保持した上で
            ansno = BlankCheckValue(mr_list.GetValue(row, "row_no"))

            ' コントロールの表示をがしゃんと削除し
            If mr_list.Rows(row).IsNewRow = True Then
                ' The grid's new row is only unhighlighted, not removed.
                mr_list.Rows(row).Selected = False
            Else
                mr_list.Rows.RemoveAt(row)
            End If

            ' データベースも更新する
            If ansno = "" Then
            Else
                Dim con As OleDb.OleDbConnection = New OleDb.OleDbConnection

                If MSSSqlConnect(con, True) = False Then
                    Exit Sub
                End If

                Try
                    con.Open()
                Catch ex As Exception
                    If con.State = ConnectionState.Open Then
                        con.Close()
                    End If
                    MessageBox.Show("接続に失敗しました。")
                    Exit Sub
                End Try

                Dim tx As OleDb.OleDbTransaction
                tx = con.BeginTransaction

                Try
                    Sql = "DELETE FROM t_jutyu_nyukin WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
                    Sql &= "jutyu_no = " & Me.seikyu_no_.ToString & " AND "
                    Sql &= "jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "' AND "
                    ' The row number is sent as a quoted string literal with quotes doubled.
                    Sql &= "row_no = '" & Replace(ansno, "'", "''") & "'"

                    If MySqlDeleteTransaction(Sql, con, tx) = False Then
                        tx.Rollback()
                        Exit Sub
                    End If

                    Dim nyukin_gokei As Long = 0
                    '入金額ディテールの集計をしてヘッダもだす
                    nyukin_gokei = Convert.ToInt64(BlankCheckValue(Me.mr_list.ColumnFooters.Item(0).Cells("nyukin_gokei").Value, TypeS.Num))


                    ' The total comes from the footer after the row is removed from the grid; only
                    ' the amount is updated, not the confirm flag.
                    Sql = "UPDATE t_jutyu_h SET nyukin_amount = " & nyukin_gokei.ToString & " "
                    Sql &= "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
                    Sql &= "jutyu_no = " & Me.seikyu_no_.ToString & " AND "
                    Sql &= "jutyu_reg_dt = '" & Me.seikyu_reg_dt_.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"


                    If MySqlUpdateTransaction(Sql, con, tx) = False Then
                        tx.Rollback()
                        Exit Sub
                    End If


                    tx.Commit()

                Catch ex As Exception
                    tx.Rollback()
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally
                    If con.State = ConnectionState.Open Then
                        con.Close()
                    End If
                    con.Dispose()
                End Try
            End If

            ' The same message appears whether or not the database was touched.
            sWaitTime(1000, "削除しました")
        Else
            ' Answering No only removes the highlight.
            mr_list.Rows(row).Selected = False
        End If

    End Sub

    ' マルチロー表示の場合通常のコードを書くと入力のがしゃんこがひどいので
    ' コンボボックスを取得してデータバインドでコンボに値を入れる処理です

    Private Sub InitialSetup()
        '2015/10/20
        '入金コードにスペースを入れる
        Dim strSQL As String = _
       "SELECT nyukin_cd, nyukin_name FROM Nyukin " & vbCrLf
        ' Payment codes are loaded for the current company, sorted by code, as the combo's item
        ' list.
        strSQL &= "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ORDER BY nyukin_cd"

        Dim recData As DataSet = New DataSet
        ' On a failed query the template is left without combo items or the balance calculation.
        If MySqlSelect(strSQL, recData) = False Then Exit Sub
        ' A blank item is inserted first so a row's payment code can be cleared; the empty value
        ' matches the blank-code test in ue_preupdate.
        Dim recNyukin_name As DataRow = recData.Tables(0).NewRow
        recNyukin_name("nyukin_cd") = ""
        recNyukin_name("nyukin_name") = ""
        recData.Tables(0).Rows.InsertAt(recNyukin_name, 0)


        ' Edits are made on the template object; they reach the grid when the template is assigned
        ' back below.
        Dim t As Template = Me.mr_list.Template
        Me.mr_list.SuspendLayout()

        Dim cmb As New ComboBoxCell
        ' The template's own nyukin_cd cell is configured, so every row created later shows codes
        ' as names.
        cmb = t.Row.Cells("nyukin_cd")
        With cmb
            .DataSource = recData.Tables(0)
            .ValueMember = "nyukin_cd"
            .DisplayMember = "nyukin_name"
        End With

        '2016/04/01
        Dim em As New SummaryCell
        ' The balance cell sits in the second footer section while its inputs are read from the
        ' first.
        em = t.ColumnFooters(1).Cells("minyukin_amount")
        em.Calculation = New MinyukinCalculation
        ' The balance shows with thousands grouping, e.g. 58000 as 58,000.
        em.Style.Format = "#,##0"

        Me.mr_list.Template = t

        ' Selection colors come from a shared setting and are applied to the whole grid.
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        Me.mr_list.DefaultCellStyle.SelectionBackColor = gs_selectbackcolor
        Me.mr_list.DefaultCellStyle.SelectionForeColor = gs_selectforecolor

        ' The grid starts with one blank row; ue_query_d resets to this state again before
        ' filling.
        Me.mr_list.RowCount = 1
        Me.mr_list.ResumeLayout()

    End Sub


End Class
