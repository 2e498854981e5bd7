Imports System.Reflection
Imports FarPoint.Win.Spread
Imports cls

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' hassou.dll beside the program holds 送り状印刷 (frm_denprint), whose slip print, printed mark and carrier rows
    ''' this tab shares; hassou references this library, so it is reached late-bound, by name from the program's folder.
    ''' </summary>
    Private hassouDen As Object

    Private Function Hassou(name As String, ParamArray args() As Object) As Object
        If hassouDen Is Nothing Then
            hassouDen = Activator.CreateInstance(Assembly.Load("hassou").GetType("hassou.frm_denprint"))
            hassouDen.SetValue(ClsGloval)
        End If
        Dim typ As Type = If(name = "PrintSlips", hassouDen.GetType().Assembly.GetType("hassou.moduleHassou"), hassouDen.GetType())
        Return typ.GetMethod(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance).Invoke(If(typ Is hassouDen.GetType(), hassouDen, Nothing), args)
    End Function

    ''' <summary>The last carrier row frm_denprint built into its list of that name.</summary>
    Private Function HassouRow(list As String) As String()
        Dim rows As List(Of String()) = hassouDen.GetType().GetField(list, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(hassouDen)
        Return rows(rows.Count - 1)
    End Function

    Private Sub sollatec(ByVal buy As str_buy, ByVal buydetail As str_buydetail, ByVal j As Cls_PrintJoken)
        Hassou("sollatec", buy, buydetail, j)
        sollateccnt.Add(HassouRow("sollateccnt"))
    End Sub

    Private Sub sagawa(ByVal buy As str_buy, ByVal buydetail As str_buydetail, ByVal j As Cls_PrintJoken)
        Hassou("sagawa", buy, buydetail, j)
        sagawacnt.Add(HassouRow("sagawacnt"))
    End Sub

    ''' <summary>Fills the 73 columns of ue_WriteCsv's header for one order line from CreatePremiumExportSQL.</summary>
    Private Function premiumexport(ByVal buy As str_buy, ByVal buydetail As str_buydetail, ByVal j As Cls_PrintJoken, ByRef csvadd() As String) As Boolean
        Dim ds As New DataSet
        If MySqlSelect(CreatePremiumExportSQL(buy.Denno, buy.den_toroku_dt, buydetail.row_no), ds, True) = False OrElse ds.Tables(0).Rows.Count = 0 Then Return False
        Dim v As New List(Of String)
        For Each c As DataColumn In ds.Tables(0).Columns
            If Not c.ColumnName.EndsWith("印字") Then v.Add(ds.Tables(0).Rows(0)(c).ToString)
        Next
        v.Reverse(6, 2) ' 依頼主ID, 依頼主名
        v.CopyTo(0, csvadd, 0, 69)
        csvadd(69) = v(71) : csvadd(70) = v(72)
        csvadd(71) = If(v(73) <> "", v(73), v(69)) : csvadd(72) = If(v(74) <> "", v(74), v(70))
        Return True
    End Function

    ''' <summary>検索</summary>
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        siharai_flg = False
        hasoudt_flg = False
        M_ue_query()
        M_ue_NonPrintQuery()
    End Sub

    ''' <summary>印刷済 / 未印刷: the list shows the printed or the unprinted lines.</summary>
    Private Sub rb_Printed_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Printed.CheckedChanged, rb_UnPrinted.CheckedChanged
        If Not brabevik_flg OrElse Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        is_querykbn = If(rb_Printed.Checked, "1", "0")
        M_ue_query()
    End Sub

    Private Sub cmb_syohin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_syohin.SelectedIndexChanged, cmb_syobun.SelectedIndexChanged
        If brabevik_flg AndAlso DirectCast(sender, ComboBox).SelectedIndex >= 0 Then M_ue_query()
    End Sub

    Private Sub txt_no1_Leave(sender As Object, e As EventArgs) Handles txt_no1.Leave
        txt_no2.Text = txt_no1.Text
    End Sub

    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click, cb_off.Click
        For num As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(num, 0).Value = sender Is cb_on
        Next
    End Sub

    Private Sub cb_close2_Click(sender As Object, e As EventArgs) Handles cb_close2.Click
        Me.Close()
    End Sub

    Private Sub cb_manual_clae_Click(sender As Object, e As EventArgs) Handles cb_manual_clae.Click
        Dim frm As New cmn.Frm_Calendar
        Try
            frm.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
        Catch ex As Exception
        End Try
        frm.Location = dtp_hidukee.PointToScreen(New Point(0, 25))
        AddHandler frm.Click_day, Sub(dt As Date) dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
        frm.Show()
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then
            If Me.tags IsNot Nothing AndAlso My.Computer.Keyboard.CtrlKeyDown AndAlso e.Button = MouseButtons.Right Then cms_header.Show(fp_list, New Point(e.X, e.Y))
        Else
            fps_list.ActiveRowIndex = e.Row
            ' クール: 標準/冷蔵/冷凍 for the ticked lines
            If e.Button = MouseButtons.Right Then cms_coolkbn.Show(fp_list, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        OriginalVal = CStr(fps_list.ActiveCell.Value)
    End Sub

    ''' <summary>A クール typed in marks its line changed (変更FLG) for 保存.</summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        If fps_list.ActiveColumnIndex = 14 AndAlso CStr(fps_list.ActiveCell.Value) <> OriginalVal Then
            fps_list.Cells(fps_list.ActiveRowIndex, 36).Value = 1
            mod_flg = True
        End If
    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        If e.Column = 0 Then
            ' Shift-click ticks every line from the last plain click to this one.
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                For i As Integer = Math.Min(il_lastclickedrow, e.Row) To Math.Max(il_lastclickedrow, e.Row)
                    fps_list.Cells(i, 0).Value = True
                Next
            Else
                il_lastclickedrow = e.Row
            End If
        ElseIf e.Column = 5 Then
            '受付番号: opens the order, then finds its line again in the refreshed list
            Dim slip_no As Long = Convert.ToInt64(fps_list.Cells(e.Row, 25).Value)
            Dim slip_date As DateTime = Convert.ToDateTime(fps_list.Cells(e.Row, 24).Value)
            Dim row_no As Object = fps_list.Cells(e.Row, 28).Value
            Dim frm_uketuke As Object = Activator.CreateInstance(Assembly.Load("hassou").GetType("hassou.frm_uketuke"), ClsGloval)
            frm_uketuke.ue_query(slip_no, slip_date, ClsGloval.gs_company, 1)
            frm_uketuke.ShowDialog()
            frm_uketuke.Dispose()
            M_ue_query()
            For i As Integer = 0 To fps_list.RowCount - 1
                If fps_list.Cells(i, 25).Value = slip_no AndAlso fps_list.Cells(i, 24).Value = slip_date AndAlso fps_list.Cells(i, 28).Value = row_no Then
                    fps_list.ActiveRowIndex = i
                    fp_list.SetViewportTopRow(0, i)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>保存: writes the クール of the changed lines.</summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        For i As Integer = 0 To fps_list.RowCount - 1
            If CStr(fps_list.Cells(i, 36).Value) <> "1" Then Continue For
            If ParmExecute("UPDATE buy_detail SET coolsoryo = ? WHERE company_cd = ? AND denno = ? AND den_toroku_dt = ? AND row_no = ?", {"@c", "@com", "@no", "@dt", "@row"},
                           {CStr(fps_list.Cells(i, 14).Value), ClsGloval.gs_company, CStr(fps_list.Cells(i, 25).Value), Convert.ToDateTime(fps_list.Cells(i, 24).Value).ToString("yyyy/MM/dd"), CStr(fps_list.Cells(i, 28).Value)}, True) = False Then Exit Sub
        Next
        mod_flg = False
        sWaitTime(1000, "保存しました")
        M_ue_query()
    End Sub

    ''' <summary>削除: deletes the lines ticked 削除, and an order left with no line.</summary>
    Private Sub cb_detail_delete_Click(sender As Object, e As EventArgs) Handles cb_detail_delete.Click
        Dim rows = Enumerable.Range(0, fps_list.RowCount).Where(Function(i) Convert.ToBoolean(fps_list.Cells(i, 1).Value)).ToList()
        If rows.Count = 0 Then
            MessageBox.Show("削除する明細にチェックを付けてください。")
            Exit Sub
        End If
        If MessageBox.Show(rows.Count & "件の明細を削除しますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        For Each i In rows
            Dim key() As String = {ClsGloval.gs_company, CStr(fps_list.Cells(i, 25).Value), Convert.ToDateTime(fps_list.Cells(i, 24).Value).ToString("yyyy/MM/dd")}
            If ParmExecute("DELETE FROM buy_detail WHERE company_cd = ? AND denno = ? AND den_toroku_dt = ? AND row_no = ?", {"@com", "@no", "@dt", "@row"}, key.Concat({CStr(fps_list.Cells(i, 28).Value)}).ToArray, True) = False Then Exit Sub
            If ParmExecute("DELETE FROM buy WHERE company_cd = ? AND denno = ? AND den_toroku_dt = ? AND NOT EXISTS (SELECT * FROM buy_detail d WHERE d.company_cd = buy.company_cd AND d.denno = buy.denno AND d.den_toroku_dt = buy.den_toroku_dt)", {"@com", "@no", "@dt"}, key, True) = False Then Exit Sub
        Next
        sWaitTime(1000, "削除しました")
        M_ue_query()
    End Sub

    ''' <summary>
    ''' 印刷実行: as 送り状印刷 (frm_denprint) does, prints the ticked lines' slips through hassou's PrintSlips under the
    ''' chosen conditions (which marks them printed) and writes the carrier files of the lines that have one.
    ''' </summary>
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        Dim joken As New Cls_PrintJoken
        Dim frm_p As New PremiumCmnForm.frm_PrintJoken
        frm_p.joken = joken
        frm_p.ShowDialog()
        joken = frm_p.joken
        frm_p.Dispose()
        If frm_p.ib_rt = False Then Exit Sub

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
            buydetail.Denno = fps_list.Cells(i, 25).Value.ToString
            buydetail.den_toroku_dt = Convert.ToDateTime(fps_list.Cells(i, 24).Value).ToString("yyyy/MM/dd")
            buydetail.company_cd = ClsGloval.gs_company
            buydetail.row_no = fps_list.Cells(i, 28).Value.ToString
            If cls_buy.SearchKeyTyumonPrint(buy, buydetail) = False Then
                MessageBox.Show("注文書の検索に失敗しました。")
                cls_buy.Dispose()
                Exit Sub
            End If
            cls_buy.Dispose()
            buys.Add(buy)
            buydetails.Add(buydetail)
        Next
        If buydetails.Count = 0 Then
            MessageBox.Show("印刷の対象となるデータはありません。")
            Exit Sub
        End If
        If Hassou("PrintSlips", buys.ToArray, buydetails.ToArray, joken, ClsGloval) = False Then Exit Sub
        For i As Integer = 0 To buydetails.Count - 1
            ue_print_export(buys(i), buydetails(i), joken)
        Next
        If perikancnt.Count + sollateccnt.Count + sagawacnt.Count + yupackcnt.Count > 0 Then ue_export()
        M_ue_query()
    End Sub

    ''' <summary>楽天CSV出力 / CrossMall出力: the ticked lines' orders in the export layout (ue_WriteCsv with its header).</summary>
    Private Sub cb_rakuten_export_Click(sender As Object, e As EventArgs) Handles cb_rakuten_export.Click, Button4.Click
        Dim rows As New List(Of String())
        For i As Integer = 0 To fps_list.RowCount - 1
            If Convert.ToBoolean(fps_list.Cells(i, 0).Value) = False Then Continue For
            Dim buy As New str_buy With {.Denno = CStr(fps_list.Cells(i, 25).Value), .den_toroku_dt = Convert.ToDateTime(fps_list.Cells(i, 24).Value).ToString("yyyy/MM/dd")}
            Dim csvadd(72) As String
            If premiumexport(buy, New str_buydetail With {.row_no = CStr(fps_list.Cells(i, 28).Value)}, Nothing, csvadd) Then rows.Add(csvadd)
        Next
        If rows.Count = 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
            Exit Sub
        End If
        Using sfd As New SaveFileDialog With {.Filter = "CSV(*.csv)|*.csv", .FileName = If(sender Is Button4, "CrossMall.csv", "楽天.csv")}
            If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub
            If ue_WriteCsv(sfd.FileName, rows, True) Then sWaitTime(1000, rows.Count & "件出力しました")
        End Using
    End Sub

    ''' <summary>
    ''' 楽天CSV取込 / CrossMall取込: each line of the chosen CSV (a header row, then one order a line) becomes an order
    ''' through the mail filters, as a mail of "項目：値" lines would.
    ''' </summary>
    Private Sub cb_rakuten_import_Click(sender As Object, e As EventArgs) Handles cb_rakuten_import.Click, Button3.Click
        Dim title As String = If(sender Is Button3, "【CrossMall】ご注文内容", "【楽天】ご注文内容")
        Dim cnt As Integer = 0
        Using ofd As New OpenFileDialog With {.Filter = "CSV(*.csv)|*.csv"}
            If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim imp As New cls_mailimport(ClsGloval.gs_company)
            Using parser As New FileIO.TextFieldParser(ofd.FileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
                parser.SetDelimiters(",")
                Dim header() As String = parser.ReadFields()
                While Not parser.EndOfData
                    Dim fields() As String = parser.ReadFields()
                    Dim body As String = String.Join(vbCrLf, header.Select(Function(h, k) h & "：" & If(k < fields.Length, fields(k), "")))
                    Dim pluginName As String = "", errmsg As String = ""
                    Select Case imp.FilterCheck(title, body, Now.ToString("yyyy/MM/dd HH:mm:ss"), pluginName, errmsg)
                        Case "OK"
                            cnt += 1
                        Case "NG"
                            MessageBox.Show(errmsg, pluginName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                End While
            End Using
            imp.Dispose()
        End Using
        sWaitTime(1000, cnt & "件取り込みました")
        M_ue_query()
    End Sub

End Class
