''' <summary>見積一覧: the company's estimates; 見積書印刷 previews the chosen one.</summary>
Public Class Frm_mitumori_itiran
    Inherits Frm_search_mitumori
    Implements cls.If_plugin

    Friend WithEvents cb_print As New Button With {.Name = "cb_print", .Text = "見積書印刷", .Dock = DockStyle.Right, .Width = 100}

    Public Sub New()
        Me.Text = "見積一覧"
        ParentFrm = EnumParentFrm.Jutyu
        cb_ok.Visible = False
        cb_ok.Parent.Controls.Add(cb_print)
    End Sub

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        If dgv_list.CurrentRow Is Nothing Then
            MessageBox.Show("選択してください。")
            Exit Sub
        End If
        Dim reportfrm As New Frm_Preview
        reportfrm.SetValue(ClsGloval)
        reportfrm.w_title = "見積書"
        reportfrm.list_name = "Mitumorisyo"
        reportfrm.il_denno = CLng(dgv_list.CurrentRow.Cells(0).Value)
        reportfrm.idt_regdt = CDate(dgv_list.CurrentRow.Cells(1).Value)
        reportfrm.ShowDialog()
        reportfrm.Dispose()
    End Sub
End Class
