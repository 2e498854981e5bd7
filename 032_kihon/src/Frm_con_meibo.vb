''' <summary>
''' お客様名簿印刷の条件: 名簿の形式を選ぶ。
''' </summary>
Public Class Frm_con_meibo

    ''' <summary>True: 1件ずつ改ページする名簿 (CustMeibo)、False: 一覧の名簿 (CustMeibo2)</summary>
    Public ibln_page As Boolean = True

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ibln_page = rb_page.Checked
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cb_cancel_Click(sender As Object, e As EventArgs) Handles cb_cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
