' A settings dialog for CSV output that loads a save path, a two-way choice and two text fields
' from My.Settings, and writes them back only when OK passes the check. The caller opens the form
' modally and, after it closes, reads ib_rt to learn whether the user confirmed.
Imports season.common

Public Class frm_con_cvs
    ''' <summary>
    ''' Result flag for the caller; it is True only after OK with a non-empty path, and False after
    ''' Close or closing the window.
    ''' </summary>
    Public ib_rt As Boolean = False


    Private Sub frm_con_cvs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ib_rt = False
        txt_filename.Text = My.Settings.save_file
        ' Any stored value other than "1", including an empty one, selects rb_rep.
        If My.Settings.tikan_flg = "1" Then
            rb_add.Checked = True
        Else
            rb_rep.Checked = True
        End If
        txt_hinmei.Text = My.Settings.hinmei
        txt_biko.Text = My.Settings.biko
    End Sub

    Private Sub cb_ref_Click(sender As Object, e As EventArgs) Handles cb_ref.Click
        Dim dlg As New SaveFileDialog()
        dlg.AddExtension = True
        dlg.DefaultExt = "csv"
        ' On cancel the previous path in the text box is kept.
        If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        txt_filename.Text = dlg.FileName
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ' Set first and reset to False on the empty-path exit, so the form stays open and still
        ' reports no confirmation.
        ib_rt = True
        'ボタン  クリック時処理
        If txt_filename.Text = "" Then
            MessageBox.Show("保存先を指定してください。")
            ib_rt = False
            Exit Sub
        End If
        If rb_add.Checked = True Then
            My.Settings.tikan_flg = "1"
        Else
            My.Settings.tikan_flg = "0"
        End If
        My.Settings.save_file = txt_filename.Text
        My.Settings.hinmei = txt_hinmei.Text
        My.Settings.biko = txt_biko.Text
        ' Persisting here lets the next Load show these values again.
        My.Settings.Save()

        Me.Close()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub
End Class
