Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>The search panel of 小口伝票印刷 and 発送完了登録 (one shared query) and the month mode of 小口伝票印刷.</summary>
Public Class SearchTest

    <Fact>
    Public Sub SmallParcelSlipsAreListedAndMonthModeNarrowsThem()
        SlipPrintTest.Order("320", 32001, "101", "KOGUTI TODOKE")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg, print_su, print_su_koguti) VALUES ('320', 32001, @p0, 2, 2, 102, 3, N'PLAIN TODOKE', '0', 1, 0)", Date.Today)
        Db.Exec("UPDATE User_DenType SET dentype_koguti = '108' WHERE company_cd = '320'")
        Db.Exec("UPDATE Buy_detail SET print_su_koguti = 1 WHERE company_cd = '320' AND row_no = 1")
        Dim messages = Dialogs.CollectMessages()
        Using form As New hassou.frm_koguti_print
            form.SetValue(Ui.Glovals("320"))
            form.Show()
            Application.DoEvents()
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("KOGUTI TODOKE", sheet.Cells(0, 4).Value)
            Ui.Find(Of RadioButton)(form, "rb_dt1").Checked = True
            Assert.True(Ui.Find(Of Control)(form, "mtb_y").Enabled)
            Assert.False(Ui.Find(Of Control)(form, "dtp_s").Enabled)
            Ui.Find(Of Control)(form, "mtb_y").Text = (Date.Today.Year + 1).ToString
            Ui.Press(form, "cb_search")
            Assert.Equal(0, sheet.RowCount)
        End Using
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub UnshippedAndShippedLinesAreListedApart()
        SlipPrintTest.Order("323", 32301, "101", "UNSHIPPED")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg, print_su, print_su_koguti, hasou_dt) VALUES ('323', 32301, @p0, 2, 2, 101, 3, N'SHIPPED', '1', 1, 0, @p0)", Date.Today)
        Dim messages = Dialogs.CollectMessages()
        Dim counts As New List(Of Integer)
        Dim names As New List(Of String)
        Using form As New hassou.frm_hassou
            form.SetValue(Ui.Glovals("323"))
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            For Each button In {"cb_search_mi", "cb_search_sumi"}
                Ui.Press(form, button)
                counts.Add(sheet.RowCount)
                names.Add(CStr(sheet.Cells(0, 5).Value))
            Next
        End Using
        Assert.Equal({1, 1}, counts)
        Assert.Equal({"UNSHIPPED", "SHIPPED"}, names)
        Assert.Empty(messages)
    End Sub

End Class
