''' <summary>
''' Dialog that asks for a year and month: the box starts at today's yyyy/MM, and OK parses the text
''' into idt_hiduke, closing with DialogResult.OK, while Close returns Cancel.
''' </summary>
Public Class Frm_con_nengetu
    Public idt_hiduke As Date
    Public list_name As String = ""

    Private Sub Frm_con_nengetu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '初期表示
        txt_dt.Text = Date.Today.ToString("yyyy/MM")

        txt_dt.Select()

    End Sub

    Private Sub ue_ok()
        Try
            ' Appending /01 makes a valid yyyy/MM entry the first day of that month; text CDate
            ' rejects goes to the Catch.
            idt_hiduke = CDate(txt_dt.Text & "/" & "01")
        Catch ex As Exception
            MessageBox.Show("年月の入力に誤りがあります。" & vbCrLf & _
                            "確認して入力し直してください。")
            txt_dt.Select()
            ' Leaving here keeps the dialog open with no result, so the user can retry.
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub
    
    Private Sub txt_dt_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_dt.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter only moves focus to OK; nothing is parsed yet.
            cb_ok.Select()
        End If

    End Sub
End Class
