' Lets a caller edit three comment strings in a dialog: the caller sets the is_coment fields
' before showing it, Load copies them into the text boxes, and only OK writes the edited text
' back.
Option Strict On
Option Explicit On

Public Class Frm_comment
    Public is_coment1 As String = ""
    Public is_coment2 As String = ""
    Public is_coment3 As String = ""

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ' Cancel leaves the is_coment fields holding whatever the caller set.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_setei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_setei.Click

        is_coment1 = txt_com1.Text
        is_coment2 = txt_com2.Text
        is_coment3 = txt_com3.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Frm_comment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txt_com1.Text = is_coment1
        txt_com2.Text = is_coment2
        txt_com3.Text = is_coment3

    End Sub
End Class
