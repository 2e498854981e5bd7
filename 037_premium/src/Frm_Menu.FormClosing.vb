' Keeps the menu form open while mod_flg is set, telling the user to save first.
Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Menu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If mod_flg Then
            Dim res As DialogResult = MessageBox.Show("タスクには変更が加えられています。保存ボタンを押してください。",
                                                      "保存の確認")
            ' The close is cancelled whatever the message box returns.
            e.Cancel = True

        End If


    End Sub

End Class
