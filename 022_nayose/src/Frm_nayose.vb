''' <summary>
''' Finds customer records of the current company that share identical values in every field the
''' user ticks, and shows one summary row per group of two or more such records in the grid. The
''' plugin host passes in the shared settings object through SetValue before the form is used, and
''' GetValue returns it. The search button checks that at least one box is ticked, then ue_query
''' builds and runs the SQL and fills the grid. The grid button handler reads aryCheck as the last
''' search left it, so a search must run first; it opens a detail dialog for the clicked group and
''' then runs the query again.
''' </summary>
Public Class Frm_nayose
    Implements cls.If_plugin
    ''' <summary>
    ''' Filled by reference during Load, along with the back color below.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing
    ''' <summary>
    ''' Index i of this array pairs with aryCheck(i) and with grid column i+1, so all three orders
    ''' must change together. The last entry is an SQL expression that joins the three address
    ''' columns.
    ''' </summary>
    Dim aryField() As String = {"customer_name", "customer_kana", "Customer_zip", "customer_add1", "customer_add2", "customer_add3", "customer_name2", "customer_tel", "Customer_fax", "customer_keitai", "customer_add1 + customer_add2 + customer_add3"}
    ''' <summary>
    ''' Nothing until the first search; ue_query rebuilds it from the checkboxes each time it runs.
    ''' </summary>
    Dim aryCheck() As Boolean

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' CType throws if the host passes an object of another type.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub Frm_nayose_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized

        'spreadの選択色
        Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        gvUnify.RowCount = 0
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' With no box ticked the GROUP BY lists would be empty and the SQL invalid, so the query
        ' is never built in that case.
        If Not (chb_simei.Checked Or chb_kana.Checked Or chb_company.Checked Or chb_ken.Checked Or chb_keitai.Checked Or chb_tel.Checked Or chb_add1.Checked Or chb_add2.Checked Or chk_addjoin.Checked Or chk_zip.Checked Or chk_fax.Checked) Then
            MessageBox.Show("少なくとも1つはチェックしてください。")
            Exit Sub
        End If
        Call ue_query()

        If gvUnify.RowCount = 0 Then
            MessageBox.Show("検索結果が0件でした。")
        Else

        End If
    End Sub

    Private Sub ue_query()
        Dim pin_str_sql As String
        ' An upper bound of -1 makes zero-length arrays, and each ticked field grows them by one.
        Dim wk_cur As Integer = -1
        Dim wk_where(wk_cur) As String
        Dim wk_g(wk_cur) As String

        ' Must follow the same order as aryField.
        aryCheck = {chb_simei.Checked, chb_kana.Checked, chk_zip.Checked, chb_ken.Checked, chb_add1.Checked, chb_add2.Checked, chb_company.Checked, chb_tel.Checked, chk_fax.Checked, chb_keitai.Checked, chk_addjoin.Checked}
        For pin_int As Integer = 0 To UBound(aryField)
            If aryCheck(pin_int) Then
                wk_cur += 1
                ReDim Preserve wk_where(wk_cur)
                ' The Replace puts O. before each later term of the joined-address entry, giving
                ' customer_add1 + customer_add2 + customer_add3=O.customer_add1 + O.customer_add2
                ' + O.customer_add3; a plain field gives customer_name=O.customer_name.
                wk_where(wk_cur) = aryField(pin_int) & "=O." & Replace(aryField(pin_int), " + ", " + O.")
                ReDim Preserve wk_g(wk_cur)
                wk_g(wk_cur) = aryField(pin_int)
            End If
        Next
        ' The outer query groups the surviving rows by the chosen fields and takes MAX of each
        ' column on its own, so the representative id is the group's largest id and the other
        ' values need not come from that same row.
        pin_str_sql = "Select Max([Customer_id]) as 代表番号, max( [Customer_name] ) as お客様名, Max( [Customer_kana] ) as お客様ｶﾅ," & vbCrLf
        pin_str_sql &= "max( [Customer_zip] ) as 郵便番号,max( [Customer_add1] ) as 県," & vbCrLf
        pin_str_sql &= "max( [Customer_add2] ) as 住所1 , max( [Customer_add3] ) as 住所2 , max( [Customer_name2] ) as 会社様方 , " & vbCrLf
        pin_str_sql &= "max( [Customer_tel] ) as 電話番号 , max( [Customer_fax] ) as FAX番号 , max( [Customer_keitai] ) as 携帯番号 ," & vbCrLf
        pin_str_sql &= "max( [send_flg] ) as 依頼主区分, max( [receive_flg] ) as 届け先区分 , max( [seikyu_flg] ) as 請求先区分 , max( [company_cd] ) as 会社ＣＤ" & vbCrLf
        pin_str_sql &= "From (" & vbCrLf
        pin_str_sql &= "SELECT  O.[Customer_id] ,  O.[Customer_name]  , " & vbCrLf
        pin_str_sql &= "O.[Customer_kana] , O.[Customer_zip] , O.[Customer_add1] , " & vbCrLf
        pin_str_sql &= "O.[Customer_add2] , O.[Customer_add3] , O.[Customer_name2] , " & vbCrLf
        pin_str_sql &= "O.[Customer_tel] , O.[Customer_fax] , O.[Customer_keitai] , " & vbCrLf
        pin_str_sql &= "O.[send_flg] , O.[receive_flg] , O.[seikyu_flg] , " & vbCrLf
        pin_str_sql &= "O.[company_cd]  " & vbCrLf
        ' A row O is kept only if its company has at least two rows equal to it on every chosen
        ' field. For example, with name and tel ticked, two rows sharing both are kept and become
        ' one output row.
        pin_str_sql &= "FROM customer O  WHERE EXISTS  " & vbCrLf
        pin_str_sql &= "(SELECT 1 FROM customer  " & vbCrLf
        ' Single quotes in the company code are doubled so the string literal stays closed.
        pin_str_sql &= "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        pin_str_sql &= " " & Join(wk_where, " AND ") & vbCrLf
        pin_str_sql &= " GROUP BY " & Join(wk_g, ",") & " HAVING COUNT(*)>=2)" & vbCrLf
        ' The outer rows are limited to the same company as the inner subquery.
        pin_str_sql &= " AND O.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        pin_str_sql &= " ) as v " & vbCrLf
        pin_str_sql &= " Group by  " & Join(wk_g, ",") & vbCrLf
        pin_str_sql &= "  ORDER BY " & Join(wk_g, ",")
        Dim ds As New DataSet
        If Not cmn.modMSSSql.MySqlSelect(pin_str_sql, ds, True) Then
            ' On failure the grid is left as it was, and the message shows the SQL text.
            MessageBox.Show("検索処理に失敗しました。" & vbCrLf & pin_str_sql)
            Exit Sub
        End If

        '初期化
        gvUnify.RowCount = 0
        Me.Label1.Text = ds.Tables(0).Rows.Count.ToString & "件見つかりました。"

        Dim wk_row As Int32 = 0
        For Each dr As DataRow In ds.Tables(0).Rows
            gvUnify.AddRows(wk_row, 1)

            ' Columns 1 to 11 line up with aryField indices 0 to 10, which the button handler
            ' depends on when it reads column pin_int+1.
            gvUnify.Cells(wk_row, 1).Value = cmn.cmnModule.BlankCheckValue(dr.Item("お客様名"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 2).Value = cmn.cmnModule.BlankCheckValue(dr.Item("お客様ｶﾅ"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 3).Value = cmn.cmnModule.BlankCheckValue(dr.Item("郵便番号"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 4).Value = cmn.cmnModule.BlankCheckValue(dr.Item("県"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 5).Value = cmn.cmnModule.BlankCheckValue(dr.Item("住所1"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 6).Value = cmn.cmnModule.BlankCheckValue(dr.Item("住所2"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 7).Value = cmn.cmnModule.BlankCheckValue(dr.Item("会社様方"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 8).Value = cmn.cmnModule.BlankCheckValue(dr.Item("電話番号"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 9).Value = cmn.cmnModule.BlankCheckValue(dr.Item("FAX番号"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 10).Value = cmn.cmnModule.BlankCheckValue(dr.Item("携帯番号"), cmn.cmnModule.TypeS.Str).ToString
            ' Column 11 rebuilds the joined address from the three parts, matching the last
            ' aryField entry.
            gvUnify.Cells(wk_row, 11).Value = cmn.cmnModule.BlankCheckValue(dr.Item("県"), cmn.cmnModule.TypeS.Str).ToString & cmn.cmnModule.BlankCheckValue(dr.Item("住所1"), cmn.cmnModule.TypeS.Str).ToString & cmn.cmnModule.BlankCheckValue(dr.Item("住所2"), cmn.cmnModule.TypeS.Str).ToString
            gvUnify.Cells(wk_row, 12).Value = cmn.cmnModule.BlankCheckValue(dr.Item("代表番号"), cmn.cmnModule.TypeS.Str).ToString
            ' The company code comes from the settings object, not from the query result.
            gvUnify.Cells(wk_row, 13).Value = cmn.cmnModule.BlankCheckValue(ClsGloval.gs_company, cmn.cmnModule.TypeS.Str).ToString
            wk_row += 1
        Next
        ds.Dispose()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        Dim pin_row As Int32 = e.Row
        Dim wk_cur As Integer = -1
        Dim wk_where(wk_cur) As String
        Dim wk_g(wk_cur) As String
        Dim wk_g2(wk_cur) As String

        For pin_int As Integer = 0 To UBound(aryField)
            ' aryCheck holds the boxes as they were at the last search, so any ticks changed since
            ' then have no effect here.
            If aryCheck(pin_int) Then
                wk_cur += 1
                ReDim Preserve wk_where(wk_cur)
                wk_where(wk_cur) = aryField(pin_int) & "=O." & Replace(aryField(pin_int), " + ", " + O.")
                ReDim Preserve wk_g(wk_cur)
                wk_g(wk_cur) = aryField(pin_int)
                ReDim Preserve wk_g2(wk_cur)
                ' Builds a filter with the clicked row's value, e.g. a name O'Neil gives
                ' customer_name='O''Neil'.
                wk_g2(wk_cur) = aryField(pin_int) & "='" & Replace(cmn.cmnModule.BlankCheckValue(gvUnify.Cells(pin_row, pin_int + 1).Value, cmn.cmnModule.TypeS.Str).ToString, "'", "''") & "'"
            End If
        Next


        Dim pin_fm As New Frm_nayose_detail
        pin_fm.aryGroup = wk_g
        pin_fm.aryValue = wk_g2
        pin_fm.aryMulti = wk_where
        pin_fm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        pin_fm.Dispose()

        ' Runs the search again so the grid shows the table as it is after the dialog.
        Call ue_query()
    End Sub

    Private Sub FpSpread1_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick
        ' Clicks on the row header do not change the active row.
        If e.RowHeader Then Exit Sub
        gvUnify.ActiveRowIndex = e.Row

    End Sub

    Private Sub chk_addjoin_CheckedChanged(sender As Object, e As EventArgs) Handles chk_addjoin.CheckedChanged
    End Sub
End Class
