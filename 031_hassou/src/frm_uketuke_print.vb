' Button2 runs the form's print check through ue_check_print.
Imports cls
Imports cmn.cmnModule
Imports hassou.ClsGloval
Partial Public Class frm_uketuke
    Private Sub button2_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ue_check_print()

    End Sub
End Class
