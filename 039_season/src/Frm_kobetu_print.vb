''' <summary>
''' 個別印刷: the customers ticked on Frm_season_print, listed for printing one by one.
''' </summary>
Public Class Frm_kobetu_print
    Inherits System.Windows.Forms.Form

    Public SelectList As List(Of Long)
    Public ibl_falmily As Boolean
    Public is_dentype As String
    Public is_denname As String
    Public ib_dmeject As Boolean

    Friend WithEvents dg_list As DataGridView
    Friend WithEvents cb_close As Button

    Public Sub New()
        dg_list = New DataGridView With {.Name = "dg_list", .Dock = DockStyle.Top, .Height = 360, .ReadOnly = True, .AllowUserToAddRows = False}
        cb_close = New Button With {.Name = "cb_close", .Text = "閉じる", .Location = New Point(8, 368), .Size = New Size(90, 30)}
        Controls.AddRange(New Control() {dg_list, cb_close})
        ClientSize = New Size(560, 410)
        Text = "個別印刷"
    End Sub

    Private Sub Frm_kobetu_print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "個別印刷 " & is_denname
        Dim dt As New DataTable
        Dim con As New OleDb.OleDbConnection
        If SelectList Is Nothing OrElse SelectList.Count = 0 OrElse Not MSSSqlConnect(con, True) Then Exit Sub
        Dim ids As String = String.Join(",", SelectList.Select(Function(x) x.ToString()))
        Using da As New OleDb.OleDbDataAdapter("SELECT Customer_id, Customer_name, Customer_kana FROM Customer WHERE company_cd = ? AND Customer_id IN (" & ids & ") ORDER BY Customer_kana", con)
            da.SelectCommand.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)
            da.Fill(dt)
            con.Close()
        End Using
        dg_list.DataSource = dt
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Close()
    End Sub
End Class
