Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状追跡: frm_SelectToiawase and Frm_tuiseki as 037's menu opens them; a slip looked up by its tracking number.</summary>
Public Class TrackingTest

    <Fact>
    Public Sub TrackingNumberOpensItsSlipOnTheTrackingScreen()
        SlipPrintTest.Order("373", 37301, "101", "TUISEKI TODOKE")
        Db.Exec("UPDATE Print_status SET Den_toiawase = '373000000013' WHERE company_cd = '373'")
        Dim messages = Dialogs.CollectMessages()
        Dim sel As New hassou.frm_SelectToiawase
        sel.SetValue(Ui.Glovals("373"))
        sel.Show()
        Application.DoEvents()
        Ui.Find(Of Control)(sel, "txt_toi").Text = "373999999999"
        Ui.Press(sel, "cb_toiawase")
        Assert.False(sel.ib_rt)
        Ui.Find(Of Control)(sel, "txt_toi").Text = "373000000013"
        Ui.Press(sel, "cb_toiawase")
        Assert.True(sel.ib_rt)
        Assert.Equal("etc", sel.ib_mode)
        Using form As New hassou.Frm_tuiseki
            form.SetValue(Ui.Glovals("373"))
            form.il_no = sel.il_denno
            form.idt_uketuke = sel.idt_dt
            form.il_row = sel.il_row
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Assert.Equal("373000000013", Ui.Find(Of Control)(form, "txt_den_toiawase").Text)
            Assert.Equal("037301", Ui.Find(Of Control)(form, "txt_denno").Text)
            Assert.Equal("TUISEKI TODOKE", Ui.Find(Of Control)(form, "txt_todoke_name").Text)
        End Using
        sel.Dispose()
        Assert.Equal({"入力された問い合わせ番号は登録されていません"}, messages)
    End Sub

    ''' <summary>送り状追跡一覧: one row per slip line (a printed one with its number, one not yet printed); 抽出者リスト印刷 prints them; 選択 hands the slip back.</summary>
    <Fact>
    Public Sub ListShowsOneRowPerSlipAndPrintsIt()
        SlipPrintTest.Order("374", 37401, "101", "ITIRAN TODOKE")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, syohin_name1, Syohin_su1, print_flg) VALUES ('374', 37401, @p0, 2, 2, 101, 3, N'UNPRINTED LINE', N'APPLE', 1, '0')", Date.Today)
        Db.Exec("UPDATE Buy_detail SET Syohin_su2 = 0, Syohin_su3 = 0 WHERE company_cd = '374'")
        Db.Exec("UPDATE Print_status SET Den_toiawase = '374000000016', print_dt = @p0 WHERE company_cd = '374' AND row_no = 1", Date.Now)
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.Frm_tuiseki_itiran
            form.SetValue(Ui.Glovals("374"))
            form.Show()
            Application.DoEvents()
            Ui.Press(form, "cb_search")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(2, sheet.RowCount)
            Dim printed = If(sheet.Cells(0, 3).Text = "ITIRAN TODOKE", 0, 1)
            Assert.Equal("374000000016", sheet.Cells(printed, 7).Text)
            Assert.Equal("", sheet.Cells(1 - printed, 7).Text)
            Dim rows = ListTest.ListOpenedBy(form, "374000")
            Assert.Equal({"374000000016", ""}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("Den_toiawase").ToString()).OrderByDescending(Function(t) t))
            Ui.ClickCell(Ui.Find(Of FpSpread)(form, "fp_list"), printed, 0)
            Assert.True(form.ib_rt)
            Assert.Equal({37401L, 1L}, {form.il_denno, form.il_row})
            Assert.Equal(Date.Today, form.idt_uke)
        End Using
        Assert.Empty(messages)
    End Sub

    ''' <summary>送り状追跡一覧 by 届け先 and 摘要: the summary chosen in the list finds the lines that carry its code.</summary>
    <Fact>
    Public Sub TekiyoChosenInTheListFindsItsLines()
        SlipPrintTest.Order("375", 37501, "101", "TEKIYO TODOKE")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, syohin_name1, Syohin_su1, print_flg) VALUES ('375', 37501, @p0, 2, 2, 101, 3, N'OTHER TODOKE', N'APPLE', 1, '0')", Date.Today)
        Db.Exec("UPDATE Buy_detail SET tekiyo_cd = CASE row_no WHEN 1 THEN '01' ELSE '02' END WHERE company_cd = '375'")
        Db.Exec("DELETE FROM m_tekiyo WHERE company_cd = '375'")
        Db.Exec("INSERT INTO m_tekiyo (tekiyo_cd, tekiyo_name, use_flg, company_cd) VALUES ('01', N'お中元', '1', '375'), ('02', N'お歳暮', '1', '375')")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.Frm_tuiseki_itiran
            form.SetValue(Ui.Glovals("375"))
            form.Show()
            Application.DoEvents()
            Ui.Find(Of RadioButton)(form, "rb_todoke").Checked = True
            Ui.Find(Of RadioButton)(form, "rb4").Checked = True
            Ui.Find(Of ComboBox)(form, "cbo_tekiyo").SelectedIndex = 1
            Ui.Press(form, "cb_search")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("TEKIYO TODOKE", sheet.Cells(0, 3).Text)
        End Using
        Assert.Empty(messages)
    End Sub

End Class
