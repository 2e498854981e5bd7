''' <summary>
''' 印刷事前作成データ呼び出し: picks one saved print-target list (m_print_taisyo); il_id is the chosen list.
''' </summary>
Public Class Frm_search_print_taisyo
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Public il_id As Long
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Friend WithEvents dg_list As DataGridView
    Friend WithEvents cb_ok As Button
    Friend WithEvents cb_cancel As Button

    Public Sub New()
        dg_list = New DataGridView With {.Name = "dg_list", .Dock = DockStyle.Top, .Height = 300, .ReadOnly = True, .AllowUserToAddRows = False,
                                         .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        cb_ok = New Button With {.Name = "cb_ok", .Text = "OK", .Location = New Point(8, 310), .Size = New Size(100, 30)}
        cb_cancel = New Button With {.Name = "cb_cancel", .Text = "キャンセル", .Location = New Point(116, 310), .Size = New Size(100, 30), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {dg_list, cb_ok, cb_cancel})
        ClientSize = New Size(520, 350)
        Text = "印刷対象者の呼び出し"
        CancelButton = cb_cancel
    End Sub

    Private Sub Frm_search_print_taisyo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dg_list.DataSource = PrintTaisyoList()
    End Sub

    ''' <summary>保存された印刷対象者の一覧（id、名称、件数、印刷日）</summary>
    Friend Shared Function PrintTaisyoList() As DataTable
        Dim dt As New DataTable
        Dim sql As String = "SELECT id, MAX(save_name) AS save_name, COUNT(*) AS kensu, MAX(print_dt) AS print_dt FROM m_print_taisyo " &
                            "WHERE company_cd = ? GROUP BY id ORDER BY id DESC"
        Dim con As New OleDb.OleDbConnection
        If Not MSSSqlConnect(con, True) Then Return dt
        Using da As New OleDb.OleDbDataAdapter(sql, con)
            da.SelectCommand.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company)
            da.Fill(dt)
            con.Close()
        End Using
        Return dt
    End Function

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click, dg_list.CellDoubleClick
        If dg_list.CurrentRow Is Nothing Then Exit Sub
        il_id = CLng(dg_list.CurrentRow.Cells("id").Value)
        DialogResult = DialogResult.OK
    End Sub
End Class
