Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>見積入力, 受注入力 and 入金入力 as the 見積り作成 menu opens them, saved through their own buttons.</summary>
Public Class EntryTest

    Friend Shared Function Open(Of T As {Form, cls.If_plugin, New})(com As String) As T
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = com, .gde_tax = 0.1D}
        Dim frm As New T
        frm.SetValue(glovals)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Friend Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Friend Shared Sub Type(grid As FpSpread, row As Integer, col As Integer, text As String)
        grid.ActiveSheet.SetActiveCell(row, col)
        grid.EditMode = True
        grid.EditingControl.Text = text
        grid.EditMode = False
    End Sub

    ''' <summary>Runs the action once on the first shown window of the named form class.</summary>
    Friend Shared Sub WhenShown(formTypeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = formTypeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub EstimateIsSavedWithTheCustomersRounding()
        EstimateTest.Company("856")
        Db.Exec("UPDATE Customer SET tax_kbn = '0', hasusyori_kbn = '1', non_search_flg = '0', Customer_kana = N'ﾔﾏﾀﾞ' WHERE company_cd = '856'")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('856', 'P1', N'りんご', 333)")
        ' Estimate numbers follow the company's counter.
        Db.Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_number, ctrl_kbn, company_cd) VALUES ('mi', 41, 'mi', '856')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = Open(Of mitumori.Frm_mitumori)("856")
            WhenShown("FrmLookupCust", Sub(lookup)
                                           Press(lookup, "cb_query")
                                           Dim list = EstimateTest.Find(Of FpSpread)(lookup, "fp_list")
                                           list.ActiveSheet.SetActiveCell(0, 1)
                                           GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list, {New KeyEventArgs(Keys.Enter)})
                                       End Sub)
            Press(frm, "cb_cust")
            Assert.Equal("1", EstimateTest.Find(Of Control)(frm, "lbl_cust_cd").Text)
            EstimateTest.Find(Of Control)(frm, "txt_kenmei").Text = "りんご見積"
            Dim grid = EstimateTest.Find(Of FpSpread)(frm, "fp_list")
            Type(grid, 0, 1, "P1")
            Type(grid, 0, 5, "3")
            Press(frm, "cb_update")
        End Using
        Dim h = Db.Rows("SELECT mitumori_no, kenmei, tax FROM t_mitumori_h WHERE company_cd = '856'")
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal(42, CInt(h.Rows(0)("mitumori_no")))
        Assert.Equal(42, CInt(Db.Scalar("SELECT ctrl_number FROM m_ctrl WHERE company_cd = '856' AND ctrl_id = 'mi'")))
        ' 3 x 333 = 999; 10% is 99.9, cut down to 99 by the customer's rounding.
        Assert.Equal(99, CInt(h.Rows(0)("tax")))
        Assert.Equal(999, CInt(Db.Scalar("SELECT amount FROM t_mitumori_d WHERE company_cd = '856' AND syohin_cd = 'P1'")))
    End Sub

    <Fact>
    Public Sub NewCustomerMadeFromTheEstimateIsChosen()
        EstimateTest.Company("872")
        Db.Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_number, ctrl_kbn, company_cd) VALUES ('ok', 41, 'ok', '872')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = Open(Of mitumori.Frm_mitumori)("872")
            Dialogs.OnNextDialog(Sub(cust)
                                     EstimateTest.Find(Of Control)(cust, "txt_Customer_tel").Text = "0398765432"
                                     EstimateTest.Find(Of Control)(cust, "txt_customer_name").Text = "見積新客"
                                     EstimateTest.Find(Of Control)(cust, "txt_Customer_kana").Text = "ﾐﾂﾓﾘ"
                                     Press(cust, "cb_update")
                                     cust.Close()
                                 End Sub)
            Press(frm, "GcButton1")
            Assert.Equal("42", EstimateTest.Find(Of Control)(frm, "lbl_cust_cd").Text.TrimStart("0"c))
        End Using
        Assert.Equal("見積新客", Db.Scalar("SELECT Customer_name FROM Customer WHERE company_cd = '872' AND Customer_id = 42").ToString)
    End Sub

    <Fact>
    Public Sub EstimateIsEditedAndDeleted()
        EstimateTest.Company("875")
        EstimateTest.Estimate("875", 2, New Date(2024, 3, 1, 9, 0, 0), 500)
        Db.Exec("UPDATE t_mitumori_h SET teisyutu_dt = reg_dt, yukoukigen = reg_dt WHERE company_cd = '875'")
        Dim messages = Dialogs.CollectMessages()
        Dim pick = Sub(search As Form)
                       Dim list = EstimateTest.Find(Of DataGridView)(search, "dgv_list")
                       list.CurrentCell = list.Rows(0).Cells(0)
                       Press(search, "cb_ok")
                   End Sub
        Using frm = Open(Of mitumori.Frm_mitumori)("875")
            WhenShown("Frm_search_mitumori", pick)
            Press(frm, "cb_query")
            EstimateTest.Find(Of Control)(frm, "txt_kenmei").Text = "改訂見積"
            Press(frm, "cb_update")
            Assert.Equal("改訂見積", Db.Scalar("SELECT kenmei FROM t_mitumori_h WHERE company_cd = '875' AND mitumori_no = 2").ToString)
            WhenShown("Frm_search_mitumori", pick)
            Press(frm, "cb_query")
            Press(frm, "cb_delete")
        End Using
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_mitumori_h WHERE company_cd = '875'")))
        ' Its lines go with it (FK_t_mitumori_d_t_mitumori_h, on delete cascade).
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_mitumori_d WHERE company_cd = '875'")))
    End Sub

    <Fact>
    Public Sub EstimateIsCopiedIntoAnOrderLeftToInvoice()
        EstimateTest.Company("857")
        Dim regdt = New Date(2024, 8, 1, 10, 0, 0)
        EstimateTest.Estimate("857", 4, regdt, 1500, 500)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('01', '857', N'月末締め翌月末払い')")
        Db.Exec("UPDATE t_mitumori_h SET siharaijouken = '01' WHERE company_cd = '857'")
        Db.Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_number, ctrl_kbn, company_cd) VALUES ('ju', 7, 'ju', '857')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = Open(Of mitumori.Frm_jutyu)("857")
            WhenShown("Frm_search_mitumori", Sub(search)
                                                 Dim list = EstimateTest.Find(Of DataGridView)(search, "dgv_list")
                                                 list.CurrentCell = list.Rows(0).Cells(0)
                                                 Press(search, "cb_ok")
                                             End Sub)
            Press(frm, "cb_post")
            Press(frm, "cb_update")
        End Using
        Dim h = Db.Rows("SELECT jutyu_no, mitumori_no, seikyu_print_flg FROM t_jutyu_h WHERE company_cd = '857'")
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal(4, CInt(h.Rows(0)("mitumori_no")))
        Assert.Equal(8, CInt(h.Rows(0)("jutyu_no")))
        Assert.Equal(2000, CInt(Db.Scalar("SELECT SUM(amount) FROM t_jutyu_d WHERE company_cd = '857'")))
        Using list = Open(Of mitumori.Frm_miseikyu_itiran)("857")
            Dim sheet = EstimateTest.Find(Of FpSpread)(list, "fp_list").ActiveSheet
            Assert.Contains(Enumerable.Range(0, sheet.RowCount), Function(r) CStr(sheet.Cells(r, 0).Value) = "山田太郎")
        End Using
    End Sub

    <Fact>
    Public Sub PaymentIsRecordedOnAnOrder()
        EstimateTest.Company("858")
        EstimateTest.Order("858", 1, New Date(2024, 9, 1, 9, 0, 0), "0", 3000)
        Dim messages = Dialogs.CollectMessages()
        Using frm = Open(Of mitumori.Frm_entry_nyukin_jutyu)("858")
            WhenShown("Frm_nyukin_meisai_jutyu", Sub(meisai)
                                                     Dim rows = EstimateTest.Find(Of GrapeCity.Win.MultiRow.GcMultiRow)(meisai, "mr_list")
                                                     rows.SetValue(0, "nyukin_dt", New Date(2024, 9, 10))
                                                     rows.SetValue(0, "nyukin_amount", 3000)
                                                     EstimateTest.Find(Of CheckBox)(meisai, "chk_nyukin_kakutei_flg").Checked = True
                                                     Press(meisai, "cb_update")
                                                     meisai.Close()
                                                 End Sub)
            Dim grid = EstimateTest.Find(Of DataGridView)(frm, "dgv_list")
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Press(frm, "cb_ok")
        End Using
        Assert.Equal(3000, CInt(Db.Scalar("SELECT nyukin_amount FROM t_jutyu_nyukin WHERE company_cd = '858' AND jutyu_no = 1")))
        Dim h = Db.Rows("SELECT nyukin_amount, nyukin_kakutei_flg FROM t_jutyu_h WHERE company_cd = '858'")
        Assert.Equal(3000, CInt(h.Rows(0)("nyukin_amount")))
        Assert.Equal("1", h.Rows(0)("nyukin_kakutei_flg").ToString)
    End Sub

    <Fact>
    Public Sub UninvoicedListCountsAnOrdersTaxOnce()
        EstimateTest.Company("894")
        Dim regdt = New Date(2024, 10, 1, 9, 0, 0)
        EstimateTest.Order("894", 1, regdt, "0", 1000)
        Db.Exec("INSERT INTO t_jutyu_d (company_cd, jutyu_no, jutyu_reg_dt, row_no, sort_no, syohin_name, suryo, tanka, amount) VALUES ('894', 1, @p0, 2, 2, '品', 1, 2000, 2000)", regdt)
        Db.Exec("UPDATE t_jutyu_h SET tax = 300 WHERE company_cd = '894'")
        Using list = Open(Of mitumori.Frm_miseikyu_itiran)("894")
            Dim sheet = EstimateTest.Find(Of FpSpread)(list, "fp_list").ActiveSheet
            ' The order, its customer's subtotal and the grand total: 1,000 + 2,000 + tax 300 each.
            Assert.Equal(3, sheet.RowCount)
            For r = 0 To 2
                Assert.Equal(3300D, CDec(sheet.Cells(r, 4).Value))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CopiedEstimateIsSavedAsANewOne()
        EstimateTest.Company("898")
        EstimateTest.Estimate("898", 2, New Date(2024, 3, 2, 9, 0, 0), 800)
        Db.Exec("UPDATE t_mitumori_h SET teisyutu_dt = reg_dt, yukoukigen = reg_dt WHERE company_cd = '898'")
        Db.Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_number, ctrl_kbn, company_cd) VALUES ('mi', 10, 'mi', '898')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = Open(Of mitumori.Frm_mitumori)("898")
            WhenShown("Frm_search_mitumori", Sub(search)
                                                 EstimateTest.Find(Of CheckBox)(search, "ckb_copy").Checked = True
                                                 Dim list = EstimateTest.Find(Of DataGridView)(search, "dgv_list")
                                                 list.CurrentCell = list.Rows(0).Cells(0)
                                                 Press(search, "cb_ok")
                                             End Sub)
            Press(frm, "cb_query")
            Press(frm, "cb_update")
        End Using
        ' Saved unchanged, the copy is stored under the company's next number beside the original.
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM t_mitumori_h WHERE company_cd = '898'")))
        Assert.Equal(800, CInt(Db.Scalar("SELECT SUM(amount) FROM t_mitumori_d WHERE company_cd = '898' AND mitumori_no = 11")))
    End Sub

End Class
