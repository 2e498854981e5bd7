' Shows a pickable list of rows from t_jutyu_d joined to t_jutyu_h, Customer and m_syohin, and
' returns the checked rows to the caller. The caller sets custcd, custname and syoname before
' showing the form. Load copies them into the filter controls and runs ue_query at once. Simple
' mode filters by customer code range and a partial item name through positional parameters.
' Detailed mode appends the WHERE fragment from Frm_siborikomi_jutyu instead. ue_ok copies each
' checked row into ListSyohin and closes with DialogResult OK.
Imports System.Data.OleDb
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports PremiumCmnForm

Public Class Frm_search_jutyu_meisai
    ''' <summary>
    ''' Both colors are filled in by GetSelectionColor at load and then applied to the spread's
    ''' selection.
    ''' </summary>
    Private gs_selectforecolor As Color = New System.Drawing.Color()
    Private gs_selectbackcolor As Color = New System.Drawing.Color()
    ''' <summary>
    ''' Extra WHERE fragment from the narrowing dialog. When it is non-empty, it replaces the
    ''' customer-range and item-name conditions, and no parameters are bound. When it is empty, the
    ''' simple search applies.
    ''' </summary>
    Private detailwhere As String = ""
    ''' <summary>
    ''' These three values are read only once, in Load, so they must be set before the form is
    ''' shown.
    ''' </summary>
    Public syoname As String = ""
    Public custcd As String = ""
    Public custname As String = ""

    '品名のリスト（素材依頼書へ渡す）
    Public ListSyohin As New List(Of String())

    'ロード
    Private Sub Frm_search_mitumori_Load(ByVal sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'スプレッドの色セット
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        'エンターキー無効
        Call EnterKeyOff()
        ' Columns 8 to 10 receive jutyu_no, jutyu_reg_dt and row_no in ue_query but stay hidden.
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        lbl_cust_cd.Text = custcd
        lbl_cust_name.Text = custname
        txt_hinmoku.Text = syoname


        ' Querying here makes the dialog open already filtered by the caller's customer and item
        ' name.
        Call ue_query()

    End Sub

    'OK
    Private Sub ue_ok()

        ' With an empty list nothing happens: the dialog stays open and DialogResult is not set.
        If fps_list.RowCount > 0 Then
            ' The list is cleared so that pressing OK again does not append duplicates of earlier
            ' picks.
            ListSyohin.Clear()

            For i As Long = 0 To fps_list.RowCount - 1
                '品名, 数量, 単位, 単価, 金額, 作登フラグ, 商品コード
                Dim Syohin() As String = {"", "", "", "", "", "", ""}


                ' Rows whose column 0 value is not True are skipped. If nothing is checked, the
                ' form still closes with OK and an empty ListSyohin.
                If fps_list.Cells(i, 0).Value = True Then   '選択行


                    ' Array positions follow the field comment above. The date (column 1) and
                    ' customer name (column 7) are not passed back.
                    Syohin(0) = BlankCheckValue(fps_list.Cells(i, 2).Value, TypeS.Str).ToString '品名
                    Syohin(1) = BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Str).ToString '数量
                    Syohin(2) = BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Str).ToString '単位
                    Syohin(3) = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Str).ToString '単価
                    Syohin(4) = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str).ToString '金額
                    Syohin(5) = BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str).ToString '作登フラグ
                    Syohin(6) = BlankCheckValue(fps_list.Cells(i, 12).Value, TypeS.Str).ToString '商品コード

                    ListSyohin.Add(Syohin)

                End If

            Next

            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    'クエリ関数
    Private Sub ue_query()
        Dim sql As String
        Dim Stcustcd As String
        Dim edcustcd As String

        ' With no customer code, the range "0" to "9999999" is used. Otherwise both ends are
        ' equal, so "123" yields BETWEEN '123' AND '123', an exact match.
        If lbl_cust_cd.Text = "" Then
            Stcustcd = "0"
            edcustcd = "9999999"
        Else
            Stcustcd = lbl_cust_cd.Text
            edcustcd = Stcustcd
        End If

        sql = "SELECT " & " t_jutyu_h.jutyu_dt, " & "t_jutyu_d.syohin_name, " & vbCrLf
        sql &= "t_jutyu_d.suryo," & " t_jutyu_d.tani," & " t_jutyu_d.tanka, " & "t_jutyu_d.amount, " & vbCrLf
        sql &= "Customer.Customer_name," & " t_jutyu_h.company_cd, " & vbCrLf
        sql &= "t_jutyu_h.jutyu_no," & " t_jutyu_h.jutyu_reg_dt," & " t_jutyu_d.syo_flg," & " t_jutyu_d.syohin_cd, " & vbCrLf
        sql &= "t_jutyu_d.row_no," & " t_jutyu_d.sort_no" & vbCrLf
        sql &= "FROM " & " t_jutyu_h INNER JOIN" & vbCrLf
        sql &= "t_jutyu_d ON t_jutyu_h.company_cd = t_jutyu_d.company_cd AND" & vbCrLf
        sql &= "t_jutyu_h.jutyu_no = t_jutyu_d.jutyu_no AND " & vbCrLf
        sql &= "t_jutyu_h.jutyu_reg_dt = t_jutyu_d.jutyu_reg_dt INNER JOIN" & vbCrLf
        sql &= "Customer ON t_jutyu_h.company_cd = Customer.company_cd AND" & vbCrLf
        sql &= "t_jutyu_h.Customer_id = Customer.Customer_id LEFT OUTER JOIN" & vbCrLf
        sql &= "m_syohin ON t_jutyu_d.company_cd = m_syohin.company_cd AND" & vbCrLf
        sql &= "t_jutyu_d.syohin_cd = m_syohin.syohin_cd" & vbCrLf
        ' The company condition is applied in both modes. Any further condition must therefore
        ' begin with AND.
        sql &= "Where t_jutyu_h.company_cd = '" & ClsGloval.gs_company & "' " & vbCrLf '20140708追加

        If detailwhere = "" Then
            ' OleDb binds ? placeholders by position, not by name, so parameters must be added in
            ' the order start, end, item name, as is done below.
            sql &= " and t_jutyu_h.Customer_id BETWEEN ? AND ? " & vbCrLf
            If txt_hinmoku.Text = "" Then
            Else
                sql &= " and t_jutyu_d.syohin_name like ?" & vbCrLf
            End If

        Else
            ' The fragment is appended as is, so it must supply its own leading connective to
            ' follow the company condition.
            sql &= detailwhere & vbCrLf
        End If


        ' Newest jutyu_no comes first, and sort_no keeps the detail lines in their stored order
        ' within each one.
        sql &= " ORDER BY t_jutyu_h.jutyu_no DESC, t_jutyu_h.jutyu_dt, t_jutyu_h.Customer_id, sort_no" '20140708更新

        Dim MyConnection As OleDbConnection = New OleDb.OleDbConnection

        ' If the connection cannot be prepared, the method returns before the grid is cleared, so
        ' the previous rows stay visible.
        If MSSSqlConnect(MyConnection, True) = False Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
        Using cmd As New OleDbCommand

            cmd.Connection = MyConnection

            MyConnection.Open()

            cmd.CommandText = sql
            If detailwhere = "" Then
                cmd.Parameters.AddWithValue("@st_customer_id", Stcustcd)
                cmd.Parameters.AddWithValue("@ed_customer_id", edcustcd)
            End If
            If detailwhere = "" AndAlso txt_hinmoku.Text <> "" Then
                cmd.Parameters.AddWithValue("@syohin_name", "%" & txt_hinmoku.Text & "%")
            End If

            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' The grid is cleared only after the connection opens, so a query with no rows ends
            ' with an empty list.
            fps_list.RowCount = 0

            Using dr As OleDbDataReader = cmd.ExecuteReader()

                Dim r As Integer = 0
                ' 画面へ表示

                If dr.HasRows = True Then
                    fp_list.SuspendLayout()

                    Dim ds As FarPoint.Win.Spread.Model.DefaultSheetDataModel

                    Dim i As Integer
                    ' Sort indicators are reset because the new rows arrive in the query's order,
                    ' not in any column sort.
                    For i = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    ' Rows are written straight into the data model; AddRows(r, 1) appends one row
                    ' at index r for each record read.
                    ds = CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)

                    'データの設定

                    While dr.Read

                        ds.AddRows(r, 1)

                        ' Display columns pass through BlankCheckValue as strings, while the
                        ' hidden key columns 8 to 12 keep the raw reader values.
                        ds.SetValue(r, 1, dr("jutyu_dt"))
                        ds.SetValue(r, 2, BlankCheckValue(dr("syohin_name"), TypeS.Str))
                        ds.SetValue(r, 3, BlankCheckValue(dr("suryo"), TypeS.Str))
                        ds.SetValue(r, 4, BlankCheckValue(dr("tani"), TypeS.Str))
                        ds.SetValue(r, 5, BlankCheckValue(dr("tanka"), TypeS.Str))

                        ds.SetValue(r, 6, BlankCheckValue(dr("amount"), TypeS.Str))
                        ds.SetValue(r, 7, BlankCheckValue(dr("Customer_name"), TypeS.Str))

                        ds.SetValue(r, 8, dr("jutyu_no"))
                        ds.SetValue(r, 9, dr("jutyu_reg_dt"))
                        ds.SetValue(r, 10, dr("row_no"))
                        'syo_flg
                        ds.SetValue(r, 11, dr("syo_flg"))
                        'syohin_cd
                        ds.SetValue(r, 12, dr("syohin_cd"))
                        r = r + 1
                    End While

                    fps_list.ActiveRowIndex = 0
                    ' Selects the first row across columns 0 to 7, which are the visible ones.
                    fps_list.AddSelection(0, 0, 1, 8)
                    fp_list.Select()

                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using

        Finally
        ' 後始末

        ' リソースを解放する
        If MyConnection.State = ConnectionState.Open Then
            ' Closing, disposing and restoring the cursor happen even if the reader throws. With
            ' no Catch, the exception still reaches the caller.
            MyConnection.Close()
        End If
        MyConnection.Dispose()

        Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.ButtonClick

        ' The button's caption decides the mode. "検索" runs the simple query; any other caption
        ' opens the narrowing dialog.
        If cb_search.Text = "検索" Then

            ue_query()

        Else

            Dim frm As New Frm_siborikomi_jutyu

            frm.CustEnabled = True
            ' ClsGloval is handed to the dialog and, on OK, replaced by its result, so the chosen
            ' conditions carry over to the next time it opens.
            frm.SetValue(ClsGloval)
            frm.ShowDialog()

            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                ' Cancelling clears the fragment but does not re-query, so the grid keeps showing
                ' the earlier results.
                detailwhere = ""
            Else
                detailwhere = frm.is_addwhere
                ClsGloval = frm.GetValue
                frm.Dispose()
                ue_query()
            End If
        End If


    End Sub


    'Enterキーイベントを外す
    Private Sub EnterKeyOff()
        Dim im As FarPoint.Win.Spread.InputMap
        im = New FarPoint.Win.Spread.InputMap
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        ' Enter is mapped to no action while focus is inside the spread, so it does not move the
        ' active cell.
        im.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    '顧客検索
    Private Sub cb_cust_Click(sender As Object, e As EventArgs) Handles cb_cust.Click
        Dim frm As New FrmLookupCust
        frm.SetValue(ClsGloval)
        ' The handler is detached once ShowDialog returns, so the lookup form holds no reference
        ' back to this form.
        AddHandler frm.Select_Customer, AddressOf Select_Customer
        frm.ShowDialog()
        RemoveHandler frm.Select_Customer, AddressOf Select_Customer
        frm.Dispose()
    End Sub

    '顧客選択
    Private Sub Select_Customer(ByVal id As String, ByVal name As String, ByVal add1 As String)
        ' Choosing a customer only updates the labels. The list changes on the next search.
        lbl_cust_cd.Text = id
        lbl_cust_name.Text = name
    End Sub
    ' クリアボタンをクリックしたときのイベントハンドラ ////////////////////////////////////////////////////
    Private Sub cb_clear_Click(sender As Object, e As EventArgs) Handles cb_clear.Click
        ' After clearing, the next simple search spans all customers through the "0" to "9999999"
        ' range.
        lbl_cust_cd.ResetText()
        lbl_cust_name.ResetText()
    End Sub

    Private Sub txt_nos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_hinmoku.KeyDown

        ' Enter only moves focus to the search button and does not search by itself.
        If e.KeyCode = Keys.Enter Then
            cb_search.Select()
        End If

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' ListSyohin is not cleared here, so it still holds whatever the last OK collected.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    Private Sub toolmenu_detail_Click(sender As Object, e As EventArgs) Handles toolmenu_detail.Click

        ' Switching to detailed mode hides Panel2 and opens the narrowing dialog at once through
        ' cb_search_Click. Switching back clears detailwhere and re-runs the simple query.
        If Me.cb_search.Text = "検索" Then
            cb_search.Text = "詳細検索"
            toolmenu_detail.Text = "検索"
            Panel2.Visible = False
            Call cb_search_Click(Nothing, Nothing)
        Else
            cb_search.Text = "検索"
            detailwhere = ""
            toolmenu_detail.Text = "詳細検索"
            Panel2.Visible = True
            Call cb_search_Click(Nothing, Nothing)
        End If

    End Sub
End Class
