''' <summary>
''' Shows two print options as checkboxes and hands them back in public "1"/"0" string fields. The
''' caller may set the fields before showing the dialog, Load copies them into the checkboxes, and
''' OK copies the checkbox states back. Pressing Enter moves focus from the date box to the title
''' box and then to OK.
''' </summary>
Public Class Frm_print_option
    '  日付を空白にする＝１
    Public is_hiduke As String = "0"
    '  表題に「御」を追加する＝１
    Public is_title As String = "0"

    Private Sub Frm_print_option_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Only the exact string "1" checks the box; "0", empty or any other value unchecks it.
        If is_hiduke = "1" Then
            ckb_hiduke.Checked = True
        Else
            ckb_hiduke.Checked = False
        End If

        If is_title = "1" Then
            ckb_title.Checked = True
        Else
            ckb_title.Checked = False
        End If

        ' Focusing the first checkbox lets Enter walk through both options and reach OK.
        ckb_hiduke.Select()

    End Sub

    Private Sub ue_ok()

        If ckb_hiduke.Checked Then
            is_hiduke = "1"
        Else
            is_hiduke = "0"
        End If

        If ckb_title.Checked Then
            is_title = "1"
        Else
            is_title = "0"
        End If

        ' The fields are written only on OK, so after Cancel they keep whatever the caller set.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    Private Sub ckb_hiduke_KeyDown(sender As Object, e As KeyEventArgs) Handles ckb_hiduke.KeyDown
        If e.KeyCode = Keys.Enter Then ckb_title.Select()
    End Sub

    Private Sub ckb_title_KeyDown(sender As Object, e As KeyEventArgs) Handles ckb_title.KeyDown
        If e.KeyCode = Keys.Enter Then cb_ok.Select()
    End Sub
End Class
