Imports cls

Partial Public Class frm_denprint

    ''' <summary>
    ''' 印刷実行: prints the ticked slips under the chosen conditions through moduleHassou.PrintSlips and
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

        Dim buys As New List(Of str_buy)
        Dim buydetails As New List(Of str_buydetail)
        For i As Integer = 0 To fps_list.RowCount - 1
            If Convert.ToBoolean(fps_list.Cells(i, 0).Value) = False Then Continue For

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
            If ib_dmflg Then buydetail.dentype = dmdentype
            buys.Add(buy)
            buydetails.Add(buydetail)
        Next

        If buydetails.Count = 0 Then
            MessageBox.Show("印刷の対象となるデータはありません。")
            Return False
        End If

        If PrintSlips(buys.ToArray, buydetails.ToArray, joken, ClsGloval) = False Then Return False
        For i As Integer = 0 To buydetails.Count - 1
            ue_print_export(buys(i), buydetails(i), joken)
        Next

        If perikancnt.Count + sollateccnt.Count + sagawacnt.Count + yupackcnt.Count > 0 Then ue_export()
        Return True
    End Function

    Private Sub cmb_joken_SelectedIndexChanged(sender As Object, e As EventArgs)
        fp_printKensu.ActiveSheetIndex = cmb_joken.SelectedIndex
    End Sub

    ''' <summary>
    ''' DM用伝票作成: prints the ticked slips on the DM slip type with the titles, fonts and offsets chosen in DMSyohin.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New DMSyohin
        frm.ShowDialog()
        If frm.ib_rt = False Then
            frm.Dispose()
            Exit Sub
        End If
        ib_dmflg = True
        dmdentype = frm.dmdentype
        DmFont1 = frm.font1 : DmFont2 = frm.font2 : DmFont3 = frm.font3 : DmFont4 = frm.font4
        DmTitle1 = frm.title1 : DmTitle2 = frm.title2 : DmTitle3 = frm.title3 : DmTitle4 = frm.title4
        Dmx = frm.dmx : Dmy = frm.dmy
        DmYmargin = frm.dmymargin : DmYmargin2 = frm.dmymargin2 : DmYmargin3 = frm.dmymargin3
        frm.Dispose()

        print.mod_den.DmFont1 = DmFont1 : print.mod_den.DmFont2 = DmFont2 : print.mod_den.DmFont3 = DmFont3 : print.mod_den.DmFont4 = DmFont4
        print.mod_den.DmTitle1 = DmTitle1 : print.mod_den.DmTitle2 = DmTitle2 : print.mod_den.DmTitle3 = DmTitle3 : print.mod_den.DmTitle4 = DmTitle4
        print.mod_den.Dmx = Dmx : print.mod_den.Dmy = Dmy
        print.mod_den.DmYmargin = DmYmargin : print.mod_den.DmYmargin2 = DmYmargin2 : print.mod_den.DmYmargin3 = DmYmargin3
        print.mod_den.DMPRINTFLG = True
        Try
            ue_print()
        Finally
            print.mod_den.DMPRINTFLG = False
            ib_dmflg = False
        End Try
        ue_query()
    End Sub

    ''' <summary>
    ''' 件数 double-click: lists the unprinted slips behind the clicked count, whatever their registration date; a total row lists them all.
    ''' </summary>
    Private Sub fp_printKensu_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_printKensu.CellDoubleClick
        If e.ColumnHeader Or e.RowHeader Then Exit Sub
        Dim sheet As FarPoint.Win.Spread.SheetView = fp_printKensu.ActiveSheet
        Dim level As String = BlankCheckValue(sheet.Cells(e.Row, 2).Value, TypeS.Str).ToString
        Dim key As String = BlankCheckValue(sheet.Cells(e.Row, 3).Value, TypeS.Str).ToString
        rb_todoke.Checked = True
        Select Case fp_printKensu.ActiveSheetIndex
            Case 0
                rb7.Checked = True
                kensumode = If(key = "", "Buy_detail.haitatsu_kibo_dt is null", "Buy_detail.haitatsu_kibo_dt = '" & CDate(key).ToString("yyyy/MM/dd") & "'")
            Case 1
                rb4.Checked = True
                kensumode = If(key = "", "Buy_detail.tekiyo_cd is null", "Buy_detail.tekiyo_cd = '" & key.Replace("'", "''") & "'")
            Case 2
                rb4.Checked = True
                kensumode = "Buy_detail.den_toroku_dt = '" & CDate(If(key = "", "3000/12/31", key)).ToString("yyyy/MM/dd") & "'"
                Dim syohin As String = BlankCheckValue(sheet.Cells(e.Row, 4).Value, TypeS.Str).ToString.Replace("'", "''")
                If level = "2" Then kensumode &= " and ( Buy_detail.syohin_id1 = '" & syohin & "' or Buy_detail.syohin_id2 = '" & syohin & "' or Buy_detail.syohin_id3 = '" & syohin & "' )"
            Case 3
                rb10.Checked = True
                kensumode = If(key = "", "Buy_detail.yotei_dt is null", "Buy_detail.yotei_dt = '" & CDate(key).ToString("yyyy/MM/dd") & "'")
        End Select
        If level <> "1" AndAlso Not (fp_printKensu.ActiveSheetIndex = 2 AndAlso level = "2") Then kensumode = "1 = 1"
        is_queryomode = "2"
        ue_query()
    End Sub

End Class
