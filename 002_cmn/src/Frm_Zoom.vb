' The zoom dialog of the print previews: ii_zoom is the chosen percentage (100 until one is chosen).
Public Class Frm_Zoom
    Inherits Form

    Public ii_zoom As Integer = 100
    Private WithEvents num As New NumericUpDown
    Private WithEvents btnOk As New Button
    Private WithEvents lst As New ListBox

    Public Sub New()
        Text = "ズーム"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(220, 200)
        lst.SetBounds(12, 12, 90, 176)
        lst.Items.AddRange(New Object() {25, 50, 75, 100, 125, 150, 200, 300, 400})
        num.SetBounds(114, 12, 70, 24)
        num.Minimum = 10
        num.Maximum = 1000
        num.Value = 100
        btnOk.Text = "OK"
        btnOk.SetBounds(114, 160, 94, 28)
        Controls.AddRange(New Control() {lst, num, btnOk})
        AcceptButton = btnOk
    End Sub

    Private Sub Frm_Zoom_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        num.Value = Math.Max(num.Minimum, Math.Min(num.Maximum, ii_zoom))
    End Sub

    Private Sub lst_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lst.SelectedIndexChanged
        If lst.SelectedItem IsNot Nothing Then num.Value = CInt(lst.SelectedItem)
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        ii_zoom = CInt(num.Value)
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
