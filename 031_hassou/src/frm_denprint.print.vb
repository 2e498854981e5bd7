Imports cls

Partial Public Class frm_denprint

    ''' <summary>
    ''' 印刷実行: prints the ticked slips under the chosen conditions, marks them printed and
    ''' collects the carrier rows, which are then written out through ue_export.
    ''' </summary>
    Private Function ue_print() As Boolean
        Dim joken As New Cls_PrintJoken
        Dim frm_p As New PremiumCmnForm.frm_PrintJoken
        frm_p.joken = joken
        frm_p.ShowDialog()
        If frm_p.ib_rt = False Then
            frm_p.Dispose()
            Return True
        End If
        joken = frm_p.joken
        frm_p.Dispose()

        For Each l As List(Of String()) In {perikancnt, sollateccnt, sagawacnt, yupackcnt, perikancntp, sollateccntp, sagawacntp, yupackcntp}
            l.Clear()
        Next

        Dim flg_print As Boolean = False
        Dim flg_koguti As Boolean = False
        For i As Integer = 0 To fps_list.RowCount - 1
            If Convert.ToBoolean(fps_list.Cells(i, 0).Value) = False Then Continue For
            flg_print = True

            Dim cls_buy As New Cls_Tyumon
            Dim buy As New str_buy
            Dim buydetail As New str_buydetail
            buydetail.Denno = fps_list.Cells(i, 18).Value.ToString
            buydetail.den_toroku_dt = Convert.ToDateTime(fps_list.Cells(i, 17).Value).ToString("yyyy/MM/dd")
            buydetail.company_cd = ClsGloval.gs_company
            buydetail.row_no = fps_list.Cells(i, 21).Value.ToString
            If cls_buy.SearchKeyTyumonPrint(buy, buydetail) = False Then
                MessageBox.Show("注文書の検索に失敗しました。")
                cls_buy.Dispose()
                Return False
            End If
            cls_buy.Dispose()

            If PrintDenpyo(buy, buydetail, joken) = False Then Return False
            If buydetail.KogutiDentype = "108" And joken.KogutiPrint <> Cls_PrintJoken.Koguti.OkuriOnly Then flg_koguti = True

            If joken.PreviewFlg = False Then
                If ue_update(buydetail, joken) = False Then Return False
            End If
            ue_print_export(buy, buydetail, joken)
        Next

        If flg_print = False Then
            MessageBox.Show("印刷の対象となるデータはありません。")
            Return False
        End If

        If perikancnt.Count + sollateccnt.Count + sagawacnt.Count + yupackcnt.Count > 0 Then ue_export()

        If flg_koguti Then
            Dim st_mod As New KogutiPrint.StartModule
            st_mod.start("108", ClsGloval)
            st_mod.Dispose()
        End If
        Return True
    End Function

    Private Sub cmb_joken_SelectedIndexChanged(sender As Object, e As EventArgs)
        fp_printKensu.ActiveSheetIndex = cmb_joken.SelectedIndex
    End Sub

End Class
