''' <summary>
''' Sets three shared ClsGloval values on Button1 click, hands ClsGloval to a modal Frm_irai dialog,
''' then disposes it.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ClsGloval.gs_company = "001"
        ClsGloval.gs_inidenpyo = "0"
        ClsGloval.gs_nyukin = "001"

        Dim Dlg As New Frm_irai()
        Dlg.SetValue(ClsGloval)
        Dlg.ShowDialog()
        Dlg.Dispose()

    End Sub
End Class
