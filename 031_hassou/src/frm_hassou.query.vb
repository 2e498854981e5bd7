Imports ExTextBoxs
Imports ExTextBoxs.Cls_Cmn
Imports cmn.cmnModule

Partial Public Class frm_hassou

    ''' <summary>
    ''' 検索: unshipped (is_querykbn 1) or shipped (2) order lines under the search panel's conditions.
    ''' </summary>
    Private Sub ue_query()
        Dim query As String = OrderLineQuery(Me, If(is_querykbn = "2", " and Buy_detail.hasou_dt is not null ", " and Buy_detail.hasou_dt is null "), is_custkbn, is_conkbn, DentypeList, SyohinList, SyobunList)
        If query Is Nothing Then Exit Sub

        Dim ds As New DataSet
        If cmn.modMSSSql.MySqlSelect(query, ds, True) = False Then Exit Sub

        fps_list.RowCount = 0
        Dim row As Integer = 0
        For Each dr As DataRow In ds.Tables(0).Rows
            fps_list.RowCount = row + 1
            fps_list.Cells(row, 0).Value = Not IsDBNull(dr("hasou_dt"))
            If Not IsDBNull(dr("hasou_dt")) Then fps_list.Cells(row, 1).Value = dr("hasou_dt")
            Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
            btn.Text = dr("Denno").ToString.PadLeft(6, "0"c) & "-" & dr("sort_no").ToString.PadLeft(3, "0"c)
            fps_list.Cells(row, 3).CellType = btn
            fps_list.Cells(row, 3).Value = btn.Text
            fps_list.Cells(row, 4).Value = BlankCheckValue(dr("irai_name"), TypeS.Str)
            fps_list.Cells(row, 5).Value = BlankCheckValue(dr("todoke_name"), TypeS.Str)
            Dim n As Integer = 1
            For Each c As Integer In {6, 18, 24}
                fps_list.Cells(row, c).Value = BlankCheckValue(dr("syohin_id" & n), TypeS.Str)
                fps_list.Cells(row, c + 2).Value = BlankCheckValue(dr("syohin_name" & n), TypeS.Str)
                fps_list.Cells(row, c + 3).Value = BlankCheckValue(dr("Syohin_tanka" & n), TypeS.Num)
                fps_list.Cells(row, c + 4).Value = BlankCheckValue(dr("Syohin_su" & n), TypeS.Num)
                fps_list.Cells(row, c + 5).Value = BlankCheckValue(dr("Syohin_amount" & n), TypeS.Num)
                n += 1
            Next
            fps_list.Cells(row, 12).Value = BlankCheckValue(dr("print_su"), TypeS.Num)
            If Not IsDBNull(dr("haitatsu_kibo_dt")) Then fps_list.Cells(row, 13).Value = dr("haitatsu_kibo_dt")
            fps_list.Cells(row, 14).Value = BlankCheckValue(dr("den_name"), TypeS.Str)
            fps_list.Cells(row, 15).Value = BlankCheckValue(dr("tekiyo_cd"), TypeS.Str)
            fps_list.Cells(row, 16).Value = BlankCheckValue(dr("seikyu_cd"), TypeS.Str).ToString.PadLeft(6, "0"c)
            fps_list.Cells(row, 17).Value = BlankCheckValue(dr("seikyu_name"), TypeS.Str)
            fps_list.Cells(row, 30).Value = dr("den_toroku_dt")
            fps_list.Cells(row, 31).Value = dr("Denno")
            fps_list.Cells(row, 32).Value = dr("sort_no")
            fps_list.Cells(row, 33).Value = 0
            fps_list.Cells(row, 34).Value = dr("row_no")
            fps_list.Cells(row, 38).Value = "0"
            fps_list.Cells(row, 39).Value = "0"
            fps_list.Cells(row, 40).Value = "0"
            row += 1
        Next
        If fps_list.RowCount > 0 Then
            fps_list.ActiveRowIndex = 0
            fps_list.SetActiveCell(0, 0)
        End If
    End Sub

End Class
