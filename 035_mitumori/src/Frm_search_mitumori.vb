''' <summary>見積検索: lists the company's estimates; OK hands back the chosen one (ibl_copy: as a new estimate).</summary>
Public Class Frm_search_mitumori
    Inherits Form

    Public ParentFrm As EnumParentFrm = EnumParentFrm.Customer
    Public il_denno As Long
    Public idt_regdt As Date
    Public ibl_copy As Boolean

    Protected is_sql As String = "SELECT h.mitumori_no AS 見積番号, h.reg_dt, h.sakusei_dt AS 作成日, c.Customer_name AS お客様名, h.kenmei AS 件名, " &
        "isnull((SELECT SUM(d.amount) FROM t_mitumori_d d WHERE d.company_cd = h.company_cd AND d.mitumori_no = h.mitumori_no AND d.reg_dt = h.reg_dt), 0) + isnull(h.tax, 0) AS 金額 " &
        "FROM t_mitumori_h h LEFT OUTER JOIN Customer c ON h.company_cd = c.company_cd AND h.Customer_id = c.Customer_id " &
        "WHERE h.company_cd = @com AND isnull(c.Customer_name, '') LIKE @name ORDER BY h.mitumori_no DESC"

    Friend WithEvents txt_name As New TextBox With {.Name = "txt_name", .Dock = DockStyle.Left, .Width = 200}
    Friend WithEvents cb_search As New Button With {.Name = "cb_search", .Text = "検索", .Dock = DockStyle.Left}
    Friend WithEvents ckb_copy As New CheckBox With {.Name = "ckb_copy", .Text = "コピーして新規作成", .Dock = DockStyle.Left, .Width = 160}
    Friend WithEvents cb_ok As New Button With {.Name = "cb_ok", .Text = "選択", .Dock = DockStyle.Right}
    Friend WithEvents cb_close As New Button With {.Name = "cb_close", .Text = "閉じる", .Dock = DockStyle.Right}
    Friend WithEvents dgv_list As New DataGridView With {.Name = "dgv_list", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}

    Public Sub New()
        Dim pnl As New Panel With {.Dock = DockStyle.Top, .Height = 30}
        pnl.Controls.AddRange(New Control() {ckb_copy, cb_search, txt_name, cb_close, cb_ok})
        Me.Controls.Add(dgv_list)
        Me.Controls.Add(pnl)
        Me.Size = New Size(800, 500)
        Me.Text = "見積検索"
    End Sub

    Private Sub Frm_search_mitumori_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ckb_copy.Visible = (ParentFrm <> EnumParentFrm.Jutyu)
        Call ue_query()
    End Sub

    Public Sub ue_query()
        Dim con As SqlClient.SqlConnection = Nothing
        If GetSQLCLIConnection(con) = False Then
            Exit Sub
        End If
        Using adapter As New SqlClient.SqlDataAdapter(is_sql, con)
            adapter.SelectCommand.Parameters.AddWithValue("@com", ClsGloval.gs_company)
            adapter.SelectCommand.Parameters.AddWithValue("@name", "%" & txt_name.Text & "%")
            Dim dt As New DataTable
            adapter.Fill(dt)
            dgv_list.DataSource = dt
        End Using
        con.Dispose()
        If dgv_list.Columns.Count > 1 Then
            dgv_list.Columns(1).Visible = False
        End If
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        If dgv_list.CurrentRow Is Nothing Then
            MessageBox.Show("選択してください。")
            Exit Sub
        End If
        il_denno = CLng(dgv_list.CurrentRow.Cells(0).Value)
        idt_regdt = CDate(dgv_list.CurrentRow.Cells(1).Value)
        ibl_copy = ckb_copy.Visible AndAlso ckb_copy.Checked
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dgv_list_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_list.CellDoubleClick
        If e.RowIndex >= 0 Then
            cb_ok.PerformClick()
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
