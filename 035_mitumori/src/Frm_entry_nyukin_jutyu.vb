''' <summary>入金入力: the company's orders; the chosen one opens its payments in Frm_nyukin_meisai_jutyu.</summary>
Public Class Frm_entry_nyukin_jutyu
    Inherits Frm_search_jutyu
    Implements cls.If_plugin

    Public Sub New()
        Me.Text = "入金入力"
        cb_ok.Text = "入金入力"
    End Sub

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_entry_nyukin_jutyu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK Then
            Exit Sub
        End If
        ' The choice opens the payment screen and the list stays open for the next order.
        e.Cancel = True
        Me.DialogResult = DialogResult.None
        Dim frm As New Frm_nyukin_meisai_jutyu
        frm.seikyu_no = il_denno
        frm.seikyu_reg_dt = idt_regdt
        frm.ShowDialog()
        frm.Dispose()
        Call ue_query()
    End Sub
End Class
