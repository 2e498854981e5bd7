Partial Public Class frm_import_tyumon

    ''' <summary>
    ''' 新規: no file column is taken and no saved mapping is chosen.
    ''' </summary>
    Private Sub ue_new()
        For row As Integer = 0 To fps_import_Sheet1.RowCount - 1
            fps_import_Sheet1.Cells(row, 1).Value = "-1"
        Next
        GcDropDownButton1.Text = "設定値の呼び出し"
    End Sub

    ''' <summary>
    ''' 固定値利用 ticked: the fixed value of that row may be typed.
    ''' </summary>
    Private Sub ue_enable(ByVal row As Integer, ByVal col As Integer)
        If col <> 0 Then Exit Sub
        Dim val As Object = fps_import_Sheet1.Cells(row, 0).Value
        If TypeOf val Is Boolean Then
            fps_import_Sheet1.Cells(row, 2).Locked = Not CBool(val)
        End If
    End Sub

    ''' <summary>
    ''' 設定値の保存: the mapping rows (column 0, 1, 2) under a name in t_import_tyumon.
    ''' </summary>
    Private Function ue_save() As Boolean
        Dim frm As New Frm_save_name
        If GcDropDownButton1.Text <> "設定値の呼び出し" Then frm.is_name = GcDropDownButton1.Text
        If frm.ShowDialog() <> DialogResult.OK Then Return False
        Dim ls_name As String = frm.is_name.Trim
        frm.Dispose()

        Dim names As String() = {"@company_cd", "@id_name"}
        Dim keys As String() = {ClsGloval.gs_company, ls_name}
        If Not modMSSSql.ParmExecute("DELETE FROM t_import_tyumon WHERE company_cd = ? and id_name = ?", names, keys, True) Then
            Return False
        End If
        Dim sql As String = "INSERT INTO t_import_tyumon ( company_cd, id_name, rowno, kotei_flg, file_col_no, kotei_val, toroku_dt, koshin_dt ) VALUES ( ?, ?, ?, ?, ?, ?, ?, ? )"
        For row As Integer = 0 To fps_import_Sheet1.RowCount - 1
            Dim v0 As Object = fps_import_Sheet1.Cells(row, 0).Value
            Dim v1 As Object = fps_import_Sheet1.Cells(row, 1).Value
            Dim v2 As Object = fps_import_Sheet1.Cells(row, 2).Value
            Dim now As String = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            If Not modMSSSql.ParmExecute(sql, {"@company_cd", "@id_name", "@rowno", "@kotei_flg", "@file_col_no", "@kotei_val", "@toroku_dt", "@koshin_dt"},
                                         {ClsGloval.gs_company, ls_name, row.ToString, If(v0 Is Nothing, Nothing, v0.ToString),
                                          CLng(Val(If(v1, "-1").ToString)).ToString, If(v2 Is Nothing, Nothing, v2.ToString), now, now}, True) Then
                Return False
            End If
        Next
        GetHina()
        GcDropDownButton1.Text = ls_name
        Return True
    End Function

    ''' <summary>
    ''' 設定値の呼び出し: the mapping saved under the name on the button.
    ''' </summary>
    Private Sub ue_query()
        If GcDropDownButton1.Text = "設定値の呼び出し" Then Exit Sub
        Dim ds As DataSet = Nothing
        If Not MySqlSelectParm("SELECT rowno, kotei_flg, file_col_no, kotei_val FROM t_import_tyumon WHERE company_cd = ? and id_name = ? ORDER BY rowno",
                               {"@company_cd", "@id_name"}, {ClsGloval.gs_company, GcDropDownButton1.Text.Trim}, ds) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim row As Integer = CInt(dr("rowno"))
            If row >= fps_import_Sheet1.RowCount Then Continue For
            Dim flg As String = dr("kotei_flg").ToString
            If TypeOf fps_import_Sheet1.Cells(row, 0).Value Is Boolean OrElse flg = "True" OrElse flg = "False" Then
                fps_import_Sheet1.Cells(row, 0).Value = (flg = "True")
                ue_enable(row, 0)
            ElseIf flg <> "" Then
                fps_import_Sheet1.Cells(row, 0).Value = flg
            End If
            fps_import_Sheet1.Cells(row, 1).Value = CLng(Val(dr("file_col_no").ToString)).ToString
            If Not IsDBNull(dr("kotei_val")) Then fps_import_Sheet1.Cells(row, 2).Value = dr("kotei_val").ToString
        Next
    End Sub

    ''' <summary>
    ''' 取込前の確認: a file column must exist in the file; the first product must come from the
    ''' file or a fixed value.
    ''' </summary>
    Private Function ue_check() As Boolean
        For row As Integer = 0 To fps_import_Sheet1.RowCount - 1
            Dim col As Long = CLng(Val(BlankCheckValue(fps_import_Sheet1.Cells(row, 1).Value, TypeS.Str).ToString))
            If col >= fps_sheet.ColumnCount Then
                MessageBox.Show((row + 1).ToString & "行目の取込列がファイルにありません。")
                Return False
            End If
        Next
        For Each row As Integer In {21}
            Dim col As Long = CLng(Val(BlankCheckValue(fps_import_Sheet1.Cells(row, 1).Value, TypeS.Str).ToString))
            Dim kotei As String = BlankCheckValue(fps_import_Sheet1.Cells(row, 2).Value, TypeS.Str).ToString
            If col < 0 AndAlso kotei = "" Then
                MessageBox.Show(fps_import_Sheet1.Cells(row, 4).Text & fps_import_Sheet1.Cells(row, 5).Text & "の取込列を指定してください。")
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub frm_import_tyumon_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialSetUP()
    End Sub

    ''' <summary>
    ''' A customer code typed as the fixed value (rows 0, 9, 12) fills the rows of that customer.
    ''' </summary>
    Private Sub fps_import_EditModeOff(ByVal sender As Object, ByVal e As EventArgs) Handles fps_import.EditModeOff
        Dim row As Integer = fps_import_Sheet1.ActiveRowIndex
        If fps_import_Sheet1.ActiveColumnIndex <> 2 OrElse Not (row = 0 OrElse row = 9 OrElse row = 12) Then Exit Sub
        Dim no As String = BlankCheckValue(fps_import_Sheet1.Cells(row, 2).Value, TypeS.Str).ToString.Trim
        If no = maeval OrElse no = "" OrElse Not IsNumeric(no) Then Exit Sub
        If Not ue_check_cust(no, row) Then
            MessageBox.Show("該当するお客様が見つかりません。")
        End If
    End Sub

    ''' <summary>
    ''' A product chosen as the fixed value (rows 21, 26, 31) brings its name and unit price.
    ''' </summary>
    Private Sub fps_import_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fps_import.ComboSelChange
        If e.Column <> 2 OrElse Not (e.Row = 21 OrElse e.Row = 26 OrElse e.Row = 31) Then Exit Sub
        Dim idx As Integer = SyohinList.IndexOf(BlankCheckValue(fps_import_Sheet1.Cells(e.Row, 2).Value, TypeS.Str).ToString)
        If idx <= 0 Then Exit Sub
        fps_import_Sheet1.Cells(e.Row + 1, 2).Value = SyohinNameList(idx)
        fps_import_Sheet1.Cells(e.Row + 2, 2).Value = SyohinTanka(idx).ToString
    End Sub

End Class
