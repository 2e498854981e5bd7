' Edits the same three comment fields through one text box: Load joins the non-empty fields with
' CRLF, and OK stores the whole text in is_coment1 and clears the other two, so callers read the
' result from is_coment1.
Option Strict On
Option Explicit On

Public Class Frm_comment2
    Public is_coment1 As String = ""
    Public is_coment2 As String = ""
    Public is_coment3 As String = ""

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_setei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_setei.Click

        is_coment1 = txt_comment.Text
        is_coment2 = ""
        is_coment3 = ""

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Frm_comment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txt_comment.Text = is_coment1
        ' Empty fields add no blank line, and a non-empty is_coment3 is still appended when
        ' is_coment2 is empty.
        If is_coment2 <> "" Then
            txt_comment.Text = txt_comment.Text & vbCrLf & is_coment2
        End If
        If is_coment3 <> "" Then
            txt_comment.Text = txt_comment.Text & vbCrLf & is_coment3
        End If

        txt_comment.Select()
        txt_comment.Focus()

    End Sub
End Class
