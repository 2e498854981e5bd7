' Shows, in a spread grid, the delivery destinations linked to one requesting customer through the
' Combination table, and lets the user unlink them or open one. ue_query stores the requester id
' in il_custid and fills one row per linked customer. DeleteCombi later reuses that id, so a query
' must come before any delete, and ue_new resets it to 0 and empties the grid. Buttons in columns
' 0 and 1 act on the customer id in hidden column 9, while the other buttons only raise events for
' the host form.
Imports cmn

Public Class Uct_cust_todoke
    Private gs_selectforecolor As Color = New Color()       'カーソル行のテキストカラー
    Private gs_selectbackcolor As Color = New Color()       'カーソル行の背景色

    ''' <summary>
    ''' Id of the requesting customer whose destinations are listed; 0 means nothing is loaded.
    ''' </summary>
    Private il_custid As Long

    Public Event ReferenceCust(ByVal id As Long)
    Public Event TodokeAdd()
    Public Event CreateCombiTodoke()                    '組み合わせ登録
    Public Event PrintMeibo()                           '名簿印刷

    Private Sub Uct_cust_todoke_Load(sender As Object, e As EventArgs) Handles Me.Load
        '画面の初期化
        Call cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)            '選択行の色
        '選択行表示
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        '使用できない列
        For i As Integer = 2 To 8
            fps_list.Columns(i).Locked = True
        Next
        fps_list.Columns(9).Visible = False
        '新規
        Call ue_new()
    End Sub
    Public Sub ue_new()
        il_custid = 0
        '詳細データの初期化
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
    End Sub
    ''' <summary>
    ''' Returns False only when the select fails. An empty result still clears the grid and returns
    ''' True.
    ''' </summary>
    Public Function ue_query(id As Long) As Boolean
        il_custid = id
        Dim strsql As String = ""
        Dim ds As DataSet = New DataSet()
        strsql = "SELECT Customer_name, Customer_zip, Customer_add1, Customer_add2, Customer_add3, " & vbCrLf
        strsql += "Customer_tel, Customer_id, non_search_flg, dmejectflg FROM Combination, Customer " & vbCrLf
        strsql += "WHERE ( Combination.company_cd = Customer.company_cd ) and " & vbCrLf
        strsql += "( Combination.Todoke_id = Customer.Customer_id ) and " & vbCrLf
        strsql = strsql & "( ( Combination.Irainin_id = " & il_custid.ToString() & " ) AND " & vbCrLf
        ' Single quotes in the company code are doubled so the value stays inside its SQL string
        ' literal, e.g. O'K becomes O''K.
        strsql = strsql & "( Combination.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) ) " & vbCrLf
        strsql += "ORDER BY Customer_kana, Customer_name, Todoke_id"
        If Not modMSSSql.MySqlSelect(strsql, ds, True) Then Return (False)
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        Dim icnt As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            '画面描画停止
            fp_list.SuspendLayout()
            For Each dr As DataRow In ds.Tables(0).Rows
                fps_list.AddRows(icnt, 1)
                fps_list.Cells(icnt, 2).Value = BlankCheckValue(dr.Item("Customer_name"), TypeS.Str)
                fps_list.Cells(icnt, 3).Value = BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str)
                fps_list.Cells(icnt, 4).Value = BlankCheckValue(dr.Item("Customer_add1"), TypeS.Str)
                fps_list.Cells(icnt, 5).Value = BlankCheckValue(dr.Item("Customer_add2"), TypeS.Str)
                fps_list.Cells(icnt, 6).Value = BlankCheckValue(dr.Item("Customer_add3"), TypeS.Str)
                fps_list.Cells(icnt, 7).Value = BlankCheckValue(dr.Item("Customer_tel"), TypeS.Str)
                ' Column 8 shows the id zero-padded to six digits, e.g. 42 becomes 000042, while
                ' column 9 keeps the unformatted value.
                fps_list.Cells(icnt, 8).Value = CLng(dr.Item("Customer_id")).ToString("000000")
                fps_list.Cells(icnt, 9).Value = dr.Item("Customer_id")
                ' The non-search flag is checked first, so a row with both flags set is red, not
                ' yellow. Rows with neither flag get the default colour.
                If BlankCheckValue(dr.Item("non_search_flg"), TypeS.Str) = "1" Then
                    fps_list.Rows(icnt).BackColor = Color.Red
                ElseIf BlankCheckValue(dr.Item("dmejectflg"), TypeS.Str) = "1" Then
                    fps_list.Rows(icnt).BackColor = Color.Yellow
                Else
                    fps_list.Rows(icnt).ResetBackColor()
                End If
                icnt += 1
            Next
            '描画再開
            fp_list.ResumeLayout(True)
        End If
        Return True

    End Function

    ''' <summary>
    ''' Unlinks the destination in the given row from il_custid for the current company. The dialog
    ''' defaults to No, and the grid row is removed only after the delete succeeds, without a
    ''' requery.
    ''' </summary>
    Private Sub DeleteCombi(row As Integer)
        Dim dlgres As DialogResult = MessageBox.Show("組み合わせを解除しますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dlgres = System.Windows.Forms.DialogResult.No Then Exit Sub
        Dim lngid As Long = CLng(fps_list.Cells(row, 9).Value)

        Dim strsql As String
        Dim st() As String = {"", "", ""}
        Dim sv() As String = {"", "", ""}
        strsql = " Delete From Combination WHERE ( Combination.Irainin_id = ? ) AND " & vbCrLf
        strsql += "( Combination.Todoke_id = ? ) AND " & vbCrLf
        strsql += "( Combination.company_cd = ? )"
        ' Each name in st pairs by index with a value in sv, in the same order as the ?
        ' placeholders.
        st(0) = "@Irainin_id"
        sv(0) = il_custid.ToString()
        st(1) = "@Todoke_id"
        sv(1) = lngid.ToString()
        st(2) = "@company_cd"
        sv(2) = Mod_variable.ClsGloval.gs_company
        If Not modMSSSql.ParmExecute(strsql, st, sv, True) Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RemoveRows(row, 1)
        Call cmnModule.sWaitTime(1000, "解除しました")
    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' Column 0 buttons unlink the row, and column 1 buttons pass the row's hidden id to the
        ' host. Other columns do nothing.
        Select Case e.Column
            Case 0
                Call DeleteCombi(e.Row)
            Case 1
                'お客様参照
                Dim id As String = CStr(fps_list.Cells(e.Row, 9).Value)
                RaiseEvent ReferenceCust(CLng(id))
        End Select
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored, so only data cells move the active row.
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

    Private Sub cb_combi_Click(sender As Object, e As EventArgs) Handles cb_combi.Click
        '組み合わせ登録
        RaiseEvent CreateCombiTodoke()
    End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        '届け先新規登録
        RaiseEvent TodokeAdd()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        '名簿印刷
        RaiseEvent PrintMeibo()
    End Sub
End Class
