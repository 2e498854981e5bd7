''' <summary>
''' 売上データ修正: the sender list of 送り状印刷 v3; the chosen sender's printed slips are listed and the picked order opens for correction and reprint.
''' </summary>
Public Class Frm_irai_reprint
    Inherits Frm_irai

    Public Sub New()
        MyBase.New()
        Me.Text = "売上データ修正ー依頼主一覧"
        cb_todoke.Text = "送り状一覧"
    End Sub

    Protected Overrides Sub OpenTodoke()
        If fps_list.RowCount <= 0 Then Exit Sub
        Dim list As New Frm_toiawase_list
        list.SetValue(ClsGloval)
        list.is_querykbn = "irai"
        list.il_irai = Convert.ToInt64(fps_list.Cells(fps_list.ActiveRowIndex, 6).Value)
        list.ShowDialog()
        If list.ib_rt Then
            Dim frm As New frm_uketuke(ClsGloval)
            frm.ue_query(list.il_denno, list.idt_uke, ClsGloval.gs_company)
            frm.ShowDialog()
            frm.Dispose()
        End If
        list.Dispose()
    End Sub

End Class
