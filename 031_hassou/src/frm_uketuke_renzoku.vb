' Steps backward and forward through checksortlist one entry at a time and loads each entry's
' order number and date through ue_query. The shared field il_renzokucounter holds the current
' index.
Imports cls
Imports cmn.cmnModule
Imports hassou.ClsGloval
Partial Public Class frm_uketuke
    Private Sub cb_prvrenzoku_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_prvrenzoku.Click
        ' A negative counter is never moved. Stepping back from 0 gives -1, which fails the range
        ' check, so the message is shown and the counter is reset to 0.
        If il_renzokucounter >= 0 Then
            il_renzokucounter = il_renzokucounter - 1
        End If

        If il_renzokucounter <= checksortlist.Count - 1 And il_renzokucounter >= 0 Then
            ue_query(checksortlist(il_renzokucounter).Denno, checksortlist(il_renzokucounter).den_toroku_dt, ClsGloval.gs_company, 0)
        Else
            MessageBox.Show("先頭のデータのため移動できません")
            Me.il_renzokucounter = 0
        End If

    End Sub

    Private Sub cb_nextrenzoku_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextrenzoku.Click
        If il_renzokucounter >= 0 Then
            il_renzokucounter = il_renzokucounter + 1
        End If

        ' Past the end the message is shown and the counter is clamped to Count - 1. For example,
        ' with 5 entries and the counter at 4, the next step gives 5, which fails the check and is
        ' set back to 4.
        If il_renzokucounter <= checksortlist.Count - 1 And il_renzokucounter >= 0 Then
            ue_query(checksortlist(il_renzokucounter).Denno, checksortlist(il_renzokucounter).den_toroku_dt, ClsGloval.gs_company, 0)
        Else
            MessageBox.Show("最後のデータのため移動できません")
            Me.il_renzokucounter = checksortlist.Count - 1
        End If

    End Sub
End Class
