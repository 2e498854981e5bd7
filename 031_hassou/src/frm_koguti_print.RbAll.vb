Partial Public Class frm_koguti_print

    Private Sub rb_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "1"
            pnl_joken.Visible = False
            Call ue_query()
        End If
    End Sub

End Class
