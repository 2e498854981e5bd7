''' <summary>
''' The Azure server's sign-in: keeps the server name, user and password in My.Settings for the steps that follow;
''' ib_rt is True once OK is pressed.
''' </summary>
Public Class login

    Public ib_rt As Boolean = False

    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_servername.Text = My.Settings.servername
        txt_userid.Text = My.Settings.userid
        txt_password.Text = My.Settings.password
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        If txt_servername.Text.Trim = "" Or txt_userid.Text.Trim = "" Then
            MessageBox.Show("サーバー名とユーザーIDを入力して下さい。")
            Exit Sub
        End If
        My.Settings.servername = txt_servername.Text.Trim
        My.Settings.userid = txt_userid.Text.Trim
        My.Settings.password = txt_password.Text
        My.Settings.Save()
        ib_rt = True
        Me.Close()
    End Sub

    Private Sub cb_cancel_Click(sender As Object, e As EventArgs) Handles cb_cancel.Click
        ib_rt = False
        Me.Close()
    End Sub

End Class
