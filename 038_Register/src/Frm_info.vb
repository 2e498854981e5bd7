''' <summary>
''' Shows the text set in is_message before loading in a label, and closes when Button1 is clicked.
''' </summary>
Public Class Frm_info
    Public is_message As String = ""

    Private Sub Frm_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbl_message.Text = is_message
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
