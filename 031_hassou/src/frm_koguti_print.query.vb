Imports ExTextBoxs
Imports ExTextBoxs.Cls_Cmn
Imports cmn.cmnModule

Partial Public Class frm_koguti_print

    ''' <summary>
    ''' 検索: order lines with a small-parcel slip under the search panel's conditions.
    ''' </summary>
    Private Sub ue_query()
        Dim query As String = OrderLineQuery(Me, " and isnull(dentype.dentype_koguti, '') <> '' ", is_custkbn, is_conkbn, DentypeList, SyohinList, SyobunList)
        If query Is Nothing Then Exit Sub

        Dim ds As New DataSet
        If cmn.modMSSSql.MySqlSelect(query, ds, True) = False Then Exit Sub

        fps_list.RowCount = 0
        Dim row As Integer = 0
        For Each dr As DataRow In ds.Tables(0).Rows
            fps_list.RowCount = row + 1
            fps_list.Cells(row, 0).Value = True
            Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
            btn.Text = dr("Denno").ToString.PadLeft(6, "0"c) & "-" & dr("sort_no").ToString.PadLeft(3, "0"c)
            fps_list.Cells(row, 1).CellType = btn
            fps_list.Cells(row, 1).Locked = False
            fps_list.Cells(row, 2).Value = dr("den_toroku_dt")
            fps_list.Cells(row, 3).Value = BlankCheckValue(dr("irai_name"), TypeS.Str)
            fps_list.Cells(row, 4).Value = BlankCheckValue(dr("todoke_name"), TypeS.Str)
            fps_list.Cells(row, 5).Value = BlankCheckValue(dr("syohin_name1"), TypeS.Str)
            fps_list.Cells(row, 6).Value = BlankCheckValue(dr("Syohin_su1"), TypeS.Num)
            fps_list.Cells(row, 7).Value = BlankCheckValue(dr("KogutiDentype"), TypeS.Str)
            fps_list.Cells(row, 8).Value = BlankCheckValue(dr("print_su_koguti"), TypeS.Num)
            If Not IsDBNull(dr("haitatsu_kibo_dt")) Then fps_list.Cells(row, 9).Value = dr("haitatsu_kibo_dt")
            fps_list.Cells(row, 10).Value = BlankCheckValue(dr("den_name"), TypeS.Str)
            fps_list.Cells(row, 11).Value = BlankCheckValue(dr("print_su"), TypeS.Num)
            fps_list.Cells(row, 12).Value = BlankCheckValue(dr("tekiyo_cd"), TypeS.Str)
            fps_list.Cells(row, 13).Value = BlankCheckValue(dr("seikyu_cd"), TypeS.Str).ToString.PadLeft(6, "0"c)
            fps_list.Cells(row, 14).Value = BlankCheckValue(dr("seikyu_name"), TypeS.Str)
            fps_list.Cells(row, 15).Value = BlankCheckValue(dr("syohin_name2"), TypeS.Str)
            fps_list.Cells(row, 16).Value = BlankCheckValue(dr("Syohin_su2"), TypeS.Num)
            fps_list.Cells(row, 17).Value = BlankCheckValue(dr("syohin_name3"), TypeS.Str)
            fps_list.Cells(row, 18).Value = BlankCheckValue(dr("Syohin_su3"), TypeS.Num)
            fps_list.Cells(row, 19).Value = dr("Denno")
            fps_list.Cells(row, 20).Value = dr("den_toroku_dt")
            fps_list.Cells(row, 21).Value = dr("row_no")
            fps_list.Cells(row, 22).Value = dr("sort_no")
            row += 1
        Next
        If fps_list.RowCount > 0 Then
            fps_list.ActiveRowIndex = 0
            fps_list.SetActiveCell(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Month mode enables the year and month boxes; rb_dt2 enables the date range and its calendar buttons.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt1.CheckedChanged
        mtb_y.Enabled = True
        mtb_ms.Enabled = True
        mtb_me.Enabled = True
        dtp_s.Enabled = False
        dtp_e.Enabled = False
        cb_uke_calendars.Enabled = False
        cb_uke_calendare.Enabled = False
    End Sub

    Private Sub rb_dt2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_dt2.CheckedChanged
        mtb_y.Enabled = False
        mtb_ms.Enabled = False
        mtb_me.Enabled = False
        dtp_s.Enabled = True
        dtp_e.Enabled = True
        cb_uke_calendars.Enabled = True
        cb_uke_calendare.Enabled = True
    End Sub

End Class
