''' <summary>
''' Shows is_msg in a label when loaded, then closes on either button, leaving ibl_new True for new
''' or False for modify for the caller to read.
''' </summary>
Public Class Frm_msg
    ' Handy お客様変更確認メッセージ
    Public is_msg As String = ""
    ''' <summary>
    ''' Stays False if the form closes without either button being clicked.
    ''' </summary>
    Public ibl_new As Boolean = False

    Private Sub Frm_msg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' is_msg must be set before the form loads, or the label shows an empty string.
        lbl_komoku.Text = is_msg
    End Sub


    Private Sub btn_modify_Click(sender As Object, e As EventArgs) Handles btn_modify.Click
        ibl_new = False
        Me.Close()
    End Sub

    Private Sub btn_new_Click(sender As Object, e As EventArgs) Handles btn_new.Click
        ibl_new = True
        Me.Close()
    End Sub
End Class
