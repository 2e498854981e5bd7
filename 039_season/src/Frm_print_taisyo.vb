''' <summary>
''' 印刷対象者管理: the saved print-target lists (m_print_taisyo); a list can be renamed or deleted.
''' </summary>
Public Class Frm_print_taisyo
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Friend WithEvents dg_list As DataGridView
    Friend WithEvents txt_name As TextBox
    Friend WithEvents cb_update As Button
    Friend WithEvents cb_delete As Button
    Friend WithEvents cb_close As Button

    Public Sub New()
        dg_list = New DataGridView With {.Name = "dg_list", .Dock = DockStyle.Top, .Height = 360, .ReadOnly = True, .AllowUserToAddRows = False,
                                         .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        txt_name = New TextBox With {.Name = "txt_name", .Location = New Point(8, 372), .Size = New Size(240, 24), .MaxLength = 50}
        cb_update = New Button With {.Name = "cb_update", .Text = "名称変更", .Location = New Point(256, 368), .Size = New Size(90, 30)}
        cb_delete = New Button With {.Name = "cb_delete", .Text = "削除", .Location = New Point(352, 368), .Size = New Size(90, 30)}
        cb_close = New Button With {.Name = "cb_close", .Text = "閉じる", .Location = New Point(448, 368), .Size = New Size(90, 30)}
        Controls.AddRange(New Control() {dg_list, txt_name, cb_update, cb_delete, cb_close})
        ClientSize = New Size(560, 410)
        Text = "印刷対象者管理"
    End Sub

    Private Sub Frm_print_taisyo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ue_query()
    End Sub

    Private Sub ue_query()
        dg_list.DataSource = Frm_search_print_taisyo.PrintTaisyoList()
    End Sub

    Private Sub dg_list_SelectionChanged(sender As Object, e As EventArgs) Handles dg_list.SelectionChanged
        If dg_list.CurrentRow IsNot Nothing Then txt_name.Text = BlankCheckValue(dg_list.CurrentRow.Cells("save_name").Value)
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        If dg_list.CurrentRow Is Nothing Then Exit Sub
        ParmExecute("UPDATE m_print_taisyo SET save_name = ?, koshin_dt = GETDATE() WHERE company_cd = ? AND id = ?",
                    New String() {"@save_name", "@company_cd", "@id"},
                    New String() {txt_name.Text, ClsGloval.gs_company, dg_list.CurrentRow.Cells("id").Value.ToString()})
        ue_query()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        If dg_list.CurrentRow Is Nothing Then Exit Sub
        If MessageBox.Show("選択された印刷対象者を削除します。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        ParmExecute("DELETE FROM m_print_taisyo WHERE company_cd = ? AND id = ?",
                    New String() {"@company_cd", "@id"},
                    New String() {ClsGloval.gs_company, dg_list.CurrentRow.Cells("id").Value.ToString()})
        ue_query()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Close()
    End Sub
End Class
