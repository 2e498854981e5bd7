''' <summary>
''' Asks which document to print and returns the choice in is_print as "Seikyusyo" or "Nouhinsyo"
''' with DialogResult OK. Cancel does not touch is_print, so it keeps its earlier value, which is
''' empty on first use.
''' </summary>
Public Class Frm_print_select
    Public is_print As String = ""

    Private Sub ue_ok()

        If rb_seikyu.Checked Then
            is_print = "Seikyusyo"
        Else
            is_print = "Nouhinsyo"
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    '  閉じる処理
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    '  起動ボタン処理
    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub


    Private Sub rb_seikyu_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_seikyu.KeyDown
        If e.KeyCode = Keys.Enter Then cb_ok.Select()
    End Sub

    Private Sub rb_nouhin_KeyDown(sender As Object, e As KeyEventArgs) Handles rb_nouhin.KeyDown
        If e.KeyCode = Keys.Enter Then cb_ok.Select()
    End Sub
End Class
