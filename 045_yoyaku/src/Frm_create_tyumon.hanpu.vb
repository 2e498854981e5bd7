Imports cls

''' <summary>
''' 頒布会データ作成: the member roster (m_hanpu_meibo) and its members (m_hanpukai) with their
''' join and leave dates; the ticked members go to 作成条件 as the roster's orders.
''' </summary>
Partial Public Class Frm_create_tyumon

    Private Sub GcTabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GcTabControl1.SelectedIndexChanged
        If GcTabControl1.SelectedTab Is tp_hanpu AndAlso il_meiboid = 0 AndAlso fps_hanpu.RowCount > 0 AndAlso fps_hanpu.Cells(0, 24).Value Is Nothing Then
            ue_new_hanpu()
        End If
    End Sub

    Private Sub cb_new_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_new.Click
        ue_new_hanpu()
    End Sub

    Private Sub ue_new_hanpu()
        il_meiboid = 0
        txt_meiboname.Text = ""
        dtp_nyukai.Text = Date.Today.ToString("yyyy/MM/dd")
        fps_hanpu.RowCount = 0
        SetHanpuKensu()
    End Sub

    Private Sub cb_back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_back.Click
        Me.Close()
    End Sub

    '会員名簿の呼び出し (登録会員検索 / 会員名簿修正)
    Private Sub cb_kaiin_search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_kaiin_search.Click, cb_syusei.Click
        Dim frm As New Frm_lookup_meibo(ClsGloval)
        AddHandler frm.Selectmeiboid, Sub(val As String, name As String)
                                          il_meiboid = CLng(val)
                                          txt_meiboname.Text = name
                                      End Sub
        frm.ShowDialog()
        frm.Dispose()
        If il_meiboid <> 0 Then ue_query_hanpu()
    End Sub

    Private Sub ue_query_hanpu()
        Dim ds As DataSet = Nothing
        fps_hanpu.RowCount = 0
        If Not MySqlSelectParm("SELECT k.nyukai_dt, k.taikai_dt, k.create_flg, c.* FROM m_hanpukai k INNER JOIN Customer c ON k.company_cd = c.company_cd AND k.Customer_id = c.Customer_id " &
                               "WHERE k.company_cd = ? AND k.meibo_id = ? ORDER BY k.sort_no, c.Customer_kana", {"@company_cd", "@meibo_id"}, {ClsGloval.gs_company, il_meiboid.ToString}, ds) Then
            Exit Sub
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim row As Integer = AddHanpuRow(dr)
            fps_hanpu.Cells(row, 0).Value = (dr("create_flg").ToString <> "0")
            If Not IsDBNull(dr("nyukai_dt")) Then fps_hanpu.Cells(row, 1).Value = CDate(dr("nyukai_dt"))
            If Not IsDBNull(dr("taikai_dt")) Then fps_hanpu.Cells(row, 3).Value = CDate(dr("taikai_dt"))
        Next
        SetHanpuKensu()
    End Sub

    ''' <summary>
    ''' One member row from a Customer row; the join date is the 入会日 of the screen.
    ''' </summary>
    Private Function AddHanpuRow(ByVal dr As DataRow) As Integer
        Dim row As Integer = fps_hanpu.RowCount
        fps_hanpu.RowCount = row + 1
        fps_hanpu.Cells(row, 0).Value = True
        Dim d As Date
        If Date.TryParse(dtp_nyukai.Text, d) Then fps_hanpu.Cells(row, 1).Value = d
        fps_hanpu.Cells(row, 7).Value = BlankCheckValue(dr("Customer_name"), TypeS.Str)
        fps_hanpu.Cells(row, 8).Value = BlankCheckValue(dr("Customer_name2"), TypeS.Str)
        fps_hanpu.Cells(row, 9).Value = BlankCheckValue(dr("Customer_kana"), TypeS.Str)
        fps_hanpu.Cells(row, 10).Value = BlankCheckValue(dr("Customer_zip"), TypeS.Str)
        fps_hanpu.Cells(row, 11).Value = BlankCheckValue(dr("Customer_add1"), TypeS.Str)
        fps_hanpu.Cells(row, 12).Value = BlankCheckValue(dr("Customer_add2"), TypeS.Str)
        fps_hanpu.Cells(row, 13).Value = BlankCheckValue(dr("Customer_add3"), TypeS.Str)
        fps_hanpu.Cells(row, 14).Value = BlankCheckValue(dr("Customer_tel"), TypeS.Str)
        fps_hanpu.Cells(row, 15).Value = BlankCheckValue(dr("Customer_fax"), TypeS.Str)
        fps_hanpu.Cells(row, 16).Value = (dr("send_flg").ToString = "1")
        fps_hanpu.Cells(row, 17).Value = (dr("receive_flg").ToString = "1")
        fps_hanpu.Cells(row, 18).Value = (dr("seikyu_flg").ToString = "1")
        fps_hanpu.Cells(row, 19).Value = BlankCheckValue(dr("cust_bunrui"), TypeS.Str)
        fps_hanpu.Cells(row, 20).Value = BlankCheckValue(dr("cust_memo"), TypeS.Str)
        fps_hanpu.Cells(row, 21).Value = BlankCheckValue(dr("priority_cd"), TypeS.Str)
        fps_hanpu.Cells(row, 22).Value = BlankCheckValue(dr("priority_comment"), TypeS.Str)
        fps_hanpu.Cells(row, 23).Value = CLng(dr("Customer_id")).ToString("000000")
        fps_hanpu.Cells(row, 24).Value = CLng(dr("Customer_id"))
        fps_hanpu.Cells(row, 25).Value = 0
        fps_hanpu.Cells(row, 26).Value = BlankCheckValue(dr("keisyo"), TypeS.Str)
        Return row
    End Function

    ''' <summary>
    ''' A customer becomes a member once; returns False when not found or already listed.
    ''' </summary>
    Private Function AddMember(ByVal custid As Long) As Boolean
        For row As Integer = 0 To fps_hanpu.RowCount - 1
            If CLng(Val(BlankCheckValue(fps_hanpu.Cells(row, 24).Value, TypeS.Str).ToString)) = custid Then
                MessageBox.Show("既に登録されている会員です。")
                Return False
            End If
        Next
        Dim ds As DataSet = Nothing
        If Not MySqlSelectParm("SELECT * FROM Customer WHERE company_cd = ? AND Customer_id = ?", {"@company_cd", "@Customer_id"}, {ClsGloval.gs_company, custid.ToString}, ds) Then Return False
        If ds.Tables(0).Rows.Count = 0 Then Return False
        AddHanpuRow(ds.Tables(0).Rows(0))
        SetHanpuKensu()
        Return True
    End Function

    '電話番号簡易検索
    Private Sub cb_tel_add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_tel_add.Click
        Dim tel As String = StrConv(txt_tel.Text, VbStrConv.Narrow).Replace("-", "").Trim
        If tel = "" Then Exit Sub
        Dim ds As DataSet = Nothing
        If Not MySqlSelectParm("SELECT Customer_id FROM Customer WHERE company_cd = ? AND ( replace(Customer_tel,'-','') = ? OR replace(Customer_keitai,'-','') = ? ) ORDER BY Customer_id",
                               {"@company_cd", "@tel", "@keitai"}, {ClsGloval.gs_company, tel, tel}, ds) Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("該当するお客様が見つかりません。")
            Exit Sub
        End If
        If AddMember(CLng(ds.Tables(0).Rows(0)("Customer_id"))) Then txt_tel.Text = ""
    End Sub

    Private Sub txt_tel_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_tel.KeyDown
        If e.KeyCode = Keys.Enter Then cb_tel_add.PerformClick()
    End Sub

    Private Sub txt_meiboname_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_meiboname.KeyDown
        If e.KeyCode = Keys.Enter Then dtp_nyukai.Focus()
    End Sub

    Private Sub dtp_nyukai_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtp_nyukai.KeyDown
        If e.KeyCode = Keys.Enter Then txt_tel.Focus()
    End Sub

    '会員検索
    Private Sub cb_hanpu_search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_hanpu_search.Click
        Dim frm As New PremiumCmnForm.FrmLookupCust
        frm.SetValue(ClsGloval)
        frm.ii_custkbn = PremiumCmnForm.EnumSearchType.IraiDefSearch
        AddHandler frm.Select_Customer, Sub(id As String, name As String, add1 As String) AddMember(CLng(id))
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    '会員新規
    Private Sub cb_new_cust_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_new_cust.Click
        Dim fcust As New kihon.Frm_cust
        fcust.SetValue(ClsGloval)
        fcust.RowStatus = kihon.EnumRowStatus.NewRow
        fcust.ParentFrm = kihon.EnumParentFrm.Uketuke
        fcust.CustKbn = kihon.EnumCustomerKbn.Irai
        AddHandler fcust.Add_After_Customer, Sub(list As List(Of StrCustomer))
                                                 If list.Count > 0 Then AddMember(list(0).Customer_id)
                                             End Sub
        fcust.ShowDialog()
        fcust.Dispose()
    End Sub

    '登録会員削除
    Private Sub cb_row_del_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_row_del.Click
        If fps_hanpu.RowCount = 0 OrElse fps_hanpu.ActiveRowIndex < 0 Then Exit Sub
        fps_hanpu.RemoveRows(fps_hanpu.ActiveRowIndex, 1)
        SetHanpuKensu()
    End Sub

    Private Sub cb_on_hanpu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_on_hanpu.Click, cb_off_hanpu.Click
        For row As Integer = 0 To fps_hanpu.RowCount - 1
            fps_hanpu.Cells(row, 0).Value = (sender Is cb_on_hanpu)
        Next
    End Sub

    ''' <summary>
    ''' 会員名簿保存: the roster under its name (a new id for a new one) and all its members.
    ''' </summary>
    Private Function ue_save_hanpu() As Boolean
        If txt_meiboname.Text.Trim = "" Then
            MessageBox.Show("名簿名を入力してください。")
            txt_meiboname.Focus()
            Return False
        End If
        Dim cn As New System.Data.OleDb.OleDbConnection
        If Not MSSSqlConnect(cn, True) Then Return False
        cn.Open()
        Dim tx As System.Data.OleDb.OleDbTransaction = cn.BeginTransaction
        Try
            Dim com As String = ClsGloval.gs_company
            If il_meiboid = 0 Then
                Dim ds As New DataSet
                Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT isnull(MAX(meibo_id), 0) + 1 FROM m_hanpu_meibo WHERE company_cd = ?", cn, tx)
                cmd.Parameters.AddWithValue("@company_cd", com)
                il_meiboid = CLng(cmd.ExecuteScalar())
                ParmExecuteTranSaction("INSERT INTO m_hanpu_meibo ( meibo_id, meibo_name, company_cd ) VALUES ( ?, ?, ? )", {"@meibo_id", "@meibo_name", "@company_cd"},
                                       {il_meiboid.ToString, txt_meiboname.Text.Trim, com}, cn, tx, True)
            Else
                ParmExecuteTranSaction("UPDATE m_hanpu_meibo SET meibo_name = ? WHERE company_cd = ? AND meibo_id = ?", {"@meibo_name", "@company_cd", "@meibo_id"},
                                       {txt_meiboname.Text.Trim, com, il_meiboid.ToString}, cn, tx, True)
            End If
            ParmExecuteTranSaction("DELETE FROM m_hanpukai WHERE company_cd = ? AND meibo_id = ?", {"@company_cd", "@meibo_id"}, {com, il_meiboid.ToString}, cn, tx, True)
            For row As Integer = 0 To fps_hanpu.RowCount - 1
                Dim nyukai As Object = fps_hanpu.Cells(row, 1).Value
                Dim taikai As Object = fps_hanpu.Cells(row, 3).Value
                If Not ParmExecuteTranSaction("INSERT INTO m_hanpukai ( Customer_id, meibo_id, company_cd, nyukai_dt, taikai_dt, create_flg, sort_no ) VALUES ( ?, ?, ?, ?, ?, ?, ? )",
                                              {"@Customer_id", "@meibo_id", "@company_cd", "@nyukai_dt", "@taikai_dt", "@create_flg", "@sort_no"},
                                              {fps_hanpu.Cells(row, 24).Value.ToString, il_meiboid.ToString, com,
                                               If(IsDate(nyukai), CDate(nyukai).ToString("yyyy/MM/dd"), Nothing), If(IsDate(taikai), CDate(taikai).ToString("yyyy/MM/dd"), Nothing),
                                               If(CBool(fps_hanpu.Cells(row, 0).Value), "1", "0"), (row + 1).ToString}, cn, tx, True) Then
                    tx.Rollback()
                    Return False
                End If
            Next
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            cn.Close()
        End Try
        Return True
    End Function

    Private Sub cb_save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_save.Click
        If ue_save_hanpu() Then sWaitTime(1000, "保存しました")
    End Sub

    '会員名簿削除
    Private Sub cb_delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_delete.Click
        If il_meiboid = 0 Then Exit Sub
        If MessageBox.Show("会員名簿を削除します。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        Dim keys As String() = {ClsGloval.gs_company, il_meiboid.ToString}
        If ParmExecute("DELETE FROM m_hanpukai WHERE company_cd = ? AND meibo_id = ?", {"@company_cd", "@meibo_id"}, keys, True) AndAlso
           ParmExecute("DELETE FROM m_hanpu_meibo WHERE company_cd = ? AND meibo_id = ?", {"@company_cd", "@meibo_id"}, keys, True) Then
            ue_new_hanpu()
            sWaitTime(1000, "削除しました")
        End If
    End Sub

    '会員名簿印刷
    Private Sub cb_print_hanpu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_print_hanpu.Click
        If Not ue_save_hanpu() Then Exit Sub
        Dim frm As New FrmPreview
        frm.list_name = "meiboList"
        frm.w_title = "会員名簿印刷"
        frm.meiboid = il_meiboid.ToString
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' データ作成: the roster is saved and its ticked members who have not left get the orders of
    ''' 作成条件, marked with the roster id.
    ''' </summary>
    Private Sub cb_exec_hanpu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_exec_hanpu.Click
        If Not ue_save_hanpu() Then Exit Sub
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add()
        dt.Columns.Add("customer_add")
        dt.Columns.Add("customer_id")
        For row As Integer = 0 To fps_hanpu.RowCount - 1
            If CBool(fps_hanpu.Cells(row, 0).Value) AndAlso Not (IsDate(fps_hanpu.Cells(row, 3).Value) AndAlso CDate(fps_hanpu.Cells(row, 3).Value) <= Date.Today) Then
                dt.Rows.Add(BlankCheckValue(fps_hanpu.Cells(row, 11).Value, TypeS.Str).ToString, fps_hanpu.Cells(row, 24).Value.ToString)
            End If
        Next
        If dt.Rows.Count = 0 Then
            MessageBox.Show("対象データがありません。")
            Exit Sub
        End If
        Dim dlg As New FrmCreateCondition
        dlg.SetValue(ClsGloval)
        dlg.ids_ds = ds
        dlg.il_meiboid = il_meiboid
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    '入会日
    Private Sub cb_nyukai_calendar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_nyukai_calendar.Click
        Dim CalForm As New cmn.Frm_Calendar
        Dim d As Date
        If Date.TryParse(dtp_nyukai.Text, d) Then CalForm.idt_selectDate = d
        CalForm.Location = dtp_nyukai.PointToScreen(New Point(0, 25))
        AddHandler CalForm.Click_day, Sub(dt As Date) dtp_nyukai.Text = dt.ToString("yyyy/MM/dd")
        CalForm.Show()
    End Sub

    ''' <summary>
    ''' ▼ (columns 2 and 4): the join or leave date from the calendar; お客様参照 (6) opens the
    ''' customer.
    ''' </summary>
    Private Sub fp_hanpu_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_hanpu.ButtonClicked
        Dim row As Integer = e.Row
        Select Case e.Column
            Case 2, 4
                Dim col As Integer = e.Column - 1
                Dim CalForm As New cmn.Frm_Calendar
                If IsDate(fps_hanpu.Cells(row, col).Value) Then CalForm.idt_selectDate = CDate(fps_hanpu.Cells(row, col).Value)
                CalForm.Location = Cursor.Position
                AddHandler CalForm.Click_day, Sub(dt As Date)
                                                  fps_hanpu.Cells(row, col).Value = dt
                                                  fps_hanpu.Cells(row, 25).Value = 1
                                                  SetHanpuKensu()
                                              End Sub
                CalForm.Show()
            Case 6
                Dim fcust As New kihon.Frm_cust
                fcust.SetValue(ClsGloval)
                fcust.RowStatus = kihon.EnumRowStatus.ModifyRow
                fcust.il_custid = fps_hanpu.Cells(row, 24).Value.ToString
                fcust.ParentFrm = kihon.EnumParentFrm.Uketuke
                fcust.CustKbn = kihon.EnumCustomerKbn.Irai
                fcust.ShowDialog()
                fcust.Dispose()
        End Select
    End Sub

    Private Sub fp_hanpu_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_hanpu.CellClick
        If e.ColumnHeader OrElse e.RowHeader Then Exit Sub
        fps_hanpu.ActiveRowIndex = e.Row
    End Sub

    Private Sub fp_hanpu_EditModeOn(ByVal sender As Object, ByVal e As EventArgs) Handles fp_hanpu.EditModeOn
        hanpu_maeval = BlankCheckValue(fps_hanpu.ActiveCell.Value, TypeS.Str).ToString
    End Sub

    Private Sub fp_hanpu_EditModeOff(ByVal sender As Object, ByVal e As EventArgs) Handles fp_hanpu.EditModeOff
        If BlankCheckValue(fps_hanpu.ActiveCell.Value, TypeS.Str).ToString <> hanpu_maeval Then
            fps_hanpu.Cells(fps_hanpu.ActiveRowIndex, 25).Value = 1
            SetHanpuKensu()
        End If
    End Sub

    Private hanpu_maeval As String = ""

    Private Sub fp_hanpu_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles fp_hanpu.KeyDown
        If e.KeyCode = Keys.Delete AndAlso fps_hanpu.ActiveColumnIndex = 3 Then
            fps_hanpu.Cells(fps_hanpu.ActiveRowIndex, 3).Value = Nothing
            SetHanpuKensu()
        End If
    End Sub

    ''' <summary>
    ''' 合計件数, 入会者 (joined by today) and 退会者 (left by today).
    ''' </summary>
    Private Sub SetHanpuKensu()
        Dim nyukai, taikai As Integer
        For row As Integer = 0 To fps_hanpu.RowCount - 1
            If IsDate(fps_hanpu.Cells(row, 3).Value) AndAlso CDate(fps_hanpu.Cells(row, 3).Value) <= Date.Today Then
                taikai += 1
            ElseIf IsDate(fps_hanpu.Cells(row, 1).Value) AndAlso CDate(fps_hanpu.Cells(row, 1).Value) <= Date.Today Then
                nyukai += 1
            End If
        Next
        lbl_total.Text = fps_hanpu.RowCount.ToString("#,##0") & " 件"
        lbl_nyukai.Text = nyukai.ToString("#,##0") & " 件"
        lbl_taikai.Text = taikai.ToString("#,##0") & " 件"
    End Sub

End Class
