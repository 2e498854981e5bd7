''' <summary>
''' A code/name master of the company (摘要, のし, 入金方法): add, change and delete rows in the grid, then 登録.
''' A master with a use flag shows it as 使用; the order screens list only the rows in use.
''' </summary>
Public Class Frm_master
    Implements cls.If_plugin

    Protected w_title As String = ""
    Protected table_name As String = ""
    Protected cd_column As String = ""
    Protected name_column As String = ""
    Protected flg_column As String = ""
    Protected name_length As Integer = 30
    Private dt As New DataTable

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub Frm_master_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = w_title
        ue_query()
    End Sub

    Private Sub ue_query()
        Dim sql As String = "SELECT " & cd_column & " AS cd, " & name_column & " AS name"
        If flg_column <> "" Then sql &= ", CASE WHEN " & flg_column & " = '1' THEN 1 ELSE 0 END AS use_flg"
        dt = SelectTable(sql & " FROM " & table_name & " WHERE company_cd = @p0 ORDER BY " & cd_column, ClsGloval.gs_company)
        If flg_column <> "" Then
            Dim use As New DataColumn("use", GetType(Boolean))
            dt.Columns.Add(use)
            For Each row As DataRow In dt.Rows
                row("use") = (CInt(row("use_flg")) = 1)
            Next
            dt.Columns.Remove("use_flg")
        End If
        dt.Columns("cd").MaxLength = 3
        dt.Columns("name").MaxLength = name_length
        dt.AcceptChanges()
        ' The grid holds the rows unbound (Mono's DataGridView adds no typed new row to a bound DataTable);
        ' each row keeps its DataRow in Tag, and ue_gridToTable copies the grid back before a save.
        dgv_list.Rows.Clear()
        dgv_list.Columns.Clear()
        For Each col As DataColumn In dt.Columns
            If col.DataType Is GetType(Boolean) Then
                dgv_list.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = col.ColumnName})
            Else
                dgv_list.Columns.Add(New DataGridViewTextBoxColumn With {.Name = col.ColumnName, .MaxInputLength = col.MaxLength})
            End If
        Next
        For Each row As DataRow In dt.Rows
            dgv_list.Rows(dgv_list.Rows.Add(row.ItemArray)).Tag = row
        Next
        dgv_list.Columns("cd").HeaderText = "コード"
        dgv_list.Columns("name").HeaderText = "名称"
        dgv_list.Columns("name").Width = 300
        If flg_column <> "" Then dgv_list.Columns("use").HeaderText = "使用"
    End Sub

    Private Sub ue_gridToTable()
        dgv_list.EndEdit()
        For Each gr As DataGridViewRow In dgv_list.Rows
            If gr.IsNewRow Then Continue For
            Dim row As DataRow = gr.Tag
            If row Is Nothing Then
                row = dt.NewRow()
                dt.Rows.Add(row)
                gr.Tag = row
            End If
            For Each col As DataColumn In dt.Columns
                Dim v As Object = If(gr.Cells(col.ColumnName).Value, DBNull.Value)
                If Not row(col).Equals(v) Then row(col) = v
            Next
        Next
    End Sub

    Private Sub dgv_list_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles dgv_list.UserDeletingRow
        If e.Row.Tag IsNot Nothing Then CType(e.Row.Tag, DataRow).Delete()
    End Sub

    Private Function ue_check() As Boolean
        Dim codes As New List(Of String)
        For Each row As DataRow In dt.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim cd As String = cmn.BlankCheckValue(row("cd")).ToString.Trim
            If cd = "" Then
                MsgBox("コードを入力してください。", MsgBoxStyle.Exclamation, w_title)
                Return False
            End If
            If codes.Contains(cd) Then
                MsgBox("コード " & cd & " が重複しています。", MsgBoxStyle.Exclamation, w_title)
                Return False
            End If
            codes.Add(cd)
        Next
        Return True
    End Function

    Private Function ue_update() As Boolean
        ue_gridToTable()
        If ue_check() = False Then Return False
        Dim flg As String = If(flg_column = "", "", ", " & flg_column)
        For Each row As DataRow In dt.Rows
            Select Case row.RowState
                Case DataRowState.Deleted
                    If Not Execute("DELETE FROM " & table_name & " WHERE " & cd_column & " = @p0 AND company_cd = @p1", row("cd", DataRowVersion.Original), ClsGloval.gs_company) Then Return False
                Case DataRowState.Added
                    If Not Execute("INSERT INTO " & table_name & " (" & cd_column & ", " & name_column & flg & ", toroku_dt, koshin_dt, company_cd) VALUES (@p0, @p1" & If(flg = "", "", ", @p3") & ", GETDATE(), GETDATE(), @p2)",
                                   row("cd").ToString.Trim, cmn.BlankCheckValue(row("name")), ClsGloval.gs_company, UseFlag(row)) Then Return False
                Case DataRowState.Modified
                    If Not Execute("UPDATE " & table_name & " SET " & cd_column & " = @p0, " & name_column & " = @p1" & If(flg = "", "", ", " & flg_column & " = @p3") & ", koshin_dt = GETDATE() WHERE " & cd_column & " = @p4 AND company_cd = @p2",
                                   row("cd").ToString.Trim, cmn.BlankCheckValue(row("name")), ClsGloval.gs_company, UseFlag(row), row("cd", DataRowVersion.Original)) Then Return False
            End Select
        Next
        dt.AcceptChanges()
        Return True
    End Function

    Private Function UseFlag(ByVal row As DataRow) As String
        If flg_column = "" Then Return ""
        Return If(Not IsDBNull(row("use")) AndAlso CBool(row("use")), "1", "0")
    End Function

    Private Sub cb_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_update.Click
        If ue_update() Then cmn.sWaitTime(1000, "保存しました")
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub Frm_master_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ue_gridToTable()
        If dt.GetChanges Is Nothing Then Exit Sub
        If MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ue_update()
        End If
    End Sub

    Private Sub Frm_master_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then ue_update()
    End Sub

End Class
