''' <summary>
''' 個別印刷: the customers ticked on Frm_season_print; 印刷 prints the chosen customer's order form alone,
''' built as Frm_season_print's 印刷 builds it, and each print is kept as a print history of its own.
''' </summary>
Public Class Frm_kobetu_print
    Inherits System.Windows.Forms.Form

    Public SelectList As List(Of Long)
    Public ibl_falmily As Boolean
    Public is_dentype As String
    Public is_denname As String
    Public ib_dmeject As Boolean

    Friend WithEvents dg_list As DataGridView
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_close As Button

    Public Sub New()
        dg_list = New DataGridView With {.Name = "dg_list", .Dock = DockStyle.Top, .Height = 360, .ReadOnly = True, .AllowUserToAddRows = False,
                                         .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        cb_print = New Button With {.Name = "cb_print", .Text = "印刷", .Location = New Point(8, 368), .Size = New Size(90, 30)}
        cb_close = New Button With {.Name = "cb_close", .Text = "閉じる", .Location = New Point(104, 368), .Size = New Size(90, 30)}
        Controls.AddRange(New Control() {dg_list, cb_print, cb_close})
        ClientSize = New Size(560, 410)
        Text = "個別印刷"
    End Sub

    Private Sub Frm_kobetu_print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "個別印刷 " & is_denname
        Dim dt As New DataTable
        Dim con As New OleDb.OleDbConnection
        If SelectList Is Nothing OrElse SelectList.Count = 0 OrElse Not MSSSqlConnect(con, True) Then Exit Sub
        Dim ids As String = String.Join(",", SelectList.Select(Function(x) x.ToString()))
        Using da As New OleDb.OleDbDataAdapter("SELECT Customer_id, Customer_name, Customer_kana, '' AS printed FROM Customer WHERE company_cd = ? AND Customer_id IN (" & ids & ") ORDER BY Customer_kana", con)
            da.SelectCommand.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)
            da.Fill(dt)
            con.Close()
        End Using
        dg_list.DataSource = dt
        ClearWork()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        If dg_list.CurrentRow Is Nothing Then Exit Sub
        DirectCast(Owner, Frm_season_print).ue_print_kobetu(CLng(dg_list.CurrentRow.Cells("Customer_id").Value))
    End Sub

    ''' <summary>Called by the preview once it has printed: the customers of w_tyumon become one print history.</summary>
    Friend Sub ue_rireki()
        Using season As New cls.Cls_Season
            If season.CreateWorkRireki(ClsGloval.gs_company) Then season.CreateRirekiKobetu(is_dentype, is_denname & "を印刷", ClsGloval.gs_company)
        End Using
        ' CreateWorkRireki adds nothing while w_kobetu_rireki holds any row: it is emptied after each print.
        ClearWork()
        If dg_list.CurrentRow IsNot Nothing Then dg_list.CurrentRow.Cells("printed").Value = "済"
    End Sub

    Private Sub ClearWork()
        ParmExecute("DELETE FROM w_kobetu_rireki WHERE sysuser = SYSTEM_USER AND company_cd = ?", New String() {"@company_cd"}, New String() {ClsGloval.gs_company})
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Close()
    End Sub
End Class
