''' <summary>
''' Menu that opens Form1 or Form2 modally and disposes each one once it closes, or closes itself.
''' </summary>
Public Class Frm_menu
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim cls1_form As New Form1
        ' A form shown with ShowDialog is hidden, not disposed, when closed, so the Dispose below
        ' is needed.
        cls1_form.ShowDialog()
        cls1_form.Dispose()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cls1_form As New Form2
        cls1_form.ShowDialog()
        cls1_form.Dispose()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
