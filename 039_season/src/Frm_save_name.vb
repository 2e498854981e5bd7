''' <summary>
''' Modal dialog for entering a save name: the caller sets is_name to prefill the box on Load, and
''' OK stores a non-blank entry back into is_name and closes with DialogResult OK.
''' </summary>
Public Class Frm_save_name
    Private is_name_ As String
    Private Sub Frm_save_name_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txt_name.Text = is_name_
    End Sub
    Private Sub ue_ok()
        ' Whitespace-only input is rejected, but the untrimmed text is what gets stored.
        If Me.txt_name.Text.Trim() = "" Then
            MessageBox.Show("保存名を入力してください。")
            Me.txt_name.Select()
        Else
            Me.is_name = Me.txt_name.Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub txt_name_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only moves focus to OK and does not submit.
            Me.cb_ok.Focus()
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Cancelling leaves is_name as the caller set it.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()

    End Sub

    Public Property is_name As String
        Get
            Return is_name_
        End Get
        Set(value As String)
            is_name_ = value
        End Set
    End Property
End Class
