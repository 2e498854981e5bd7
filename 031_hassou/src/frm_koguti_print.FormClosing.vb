' Runs ColumnConditionSave each time the form starts closing.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports cmn.cmn

Partial Public Class frm_koguti_print
    Inherits System.Windows.Forms.Form

    Private Sub frm_koguti_print_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The close is never cancelled here, so it goes ahead after this call.
        Call ColumnConditionSave()
    End Sub

End Class
