Imports Xunit

''' <summary>予約受付入力 (FrmReservation) and 発送予定日登録 (FrmHassouYotei), as 037's menu opens them.</summary>
Public Class YoyakuJobsTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    ''' <summary>A company with one payment method, one slip type, one product and three customers (1 requester, 2 billing, 3 delivery).</summary>
    Private Shared Sub Company(company As String)
        For Each table In {"m_company", "Customer", "Nyukin", "User_DenType", "m_syohin", "t_reservation", "Buy", "Buy_detail"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", company, "YOYAKU " & company)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('001', @p0, N'振込')", company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, sort_no, company_cd, gyosya_cd) VALUES (SYSTEM_USER, '1', N'宅配', '1', '1', 1, @p0, 1)", company)
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, serchcd, juryo, syo_flg, company_cd) VALUES ('P1', N'りんご', 1000, 'A1', 1, '0', @p0)", company)
        For i = 1 To 3
            Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_add1, keisyo, non_search_flg) VALUES (@p0, @p1, @p2, N'東京都', '001', '0')",
                    i, company, "CUST" & i)
        Next
    End Sub

    Private Shared Function OpenReservation(company As String) As yoyaku.FrmReservation
        Dim form As New yoyaku.FrmReservation
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company})
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Requester, billing and delivery customers as the ▼ menus hand them back, product P1, the period and Mondays.</summary>
    Private Shared Sub FillPeriod(form As Form, dts As Date, dte As Date)
        Find(Of Label)(form, "lbl_irai_id").Text = "1"
        Find(Of Label)(form, "lbl_seikyu_id").Text = "2"
        Find(Of Label)(form, "lbl_todoke_id").Text = "3"
        Find(Of ComboBox)(form, "cmb_period_syohins").SelectedIndex = 1
        Find(Of DateTimePicker)(form, "dtp_period_dts").Value = dts
        Find(Of DateTimePicker)(form, "dtp_period_dte").Value = dte
        Find(Of CheckBox)(form, "ckb_c_yobi1").Checked = True
    End Sub

    <Fact>
    Public Sub APeriodicReservationIsSavedToTReservation()
        Company("Y11")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y11")
            FillPeriod(form, #2030-03-01#, #2030-03-31#)
            Press(form, "cb_update")
            Assert.Equal("修正", Find(Of Label)(form, "lbl_mod").Text)
        End Using

        Dim r = Db.Rows("SELECT * FROM t_reservation WHERE company_cd = 'Y11'")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal("0", r.Rows(0)("order_type").ToString)
        Assert.Equal("1", r.Rows(0)("irai_id").ToString)
        Assert.Equal("3", r.Rows(0)("todoke_id").ToString)
        Assert.Equal("P1", r.Rows(0)("period_syohins").ToString)
        Assert.Equal("1", r.Rows(0)("period_yobi1").ToString)
        Assert.Equal("0", r.Rows(0)("yoteisakusei_flg").ToString)
    End Sub

    <Fact>
    Public Sub AReservationTurnsIntoOneOrderForEachMondayOfItsPeriod()
        Company("Y12")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y12")
            FillPeriod(form, #2030-03-01#, #2030-03-31#)
            Press(form, "b_create_yotei_p")
        End Using

        Dim dates = Db.Rows("SELECT haitatsu_kibo_dt FROM Buy_detail WHERE company_cd = 'Y12' ORDER BY haitatsu_kibo_dt")
        Assert.Equal({#2030-03-04#, #2030-03-11#, #2030-03-18#, #2030-03-25#}, dates.Rows.Cast(Of DataRow).Select(Function(d) CDate(d(0)).Date).ToArray())
        Assert.Equal(4, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y12' AND reserve_no IS NOT NULL AND Customer_id = 1")))
        Assert.Equal("1", Db.Scalar("SELECT yoteisakusei_flg FROM t_reservation WHERE company_cd = 'Y12'").ToString)
    End Sub

    <Fact>
    Public Sub ASpotLineAmountFollowsItsQuantity()
        Company("Y15")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y15")
            FillPeriod(form, #2030-03-01#, #2030-03-31#)
            Find(Of RadioButton)(form, "rb_spot").Checked = True
            Find(Of ComboBox)(form, "cmb_spot_syohin1").SelectedIndex = 1
            Find(Of TextBox)(form, "txb_spot_syohin_su1").Text = "3"
            Press(form, "cb_update")
        End Using

        Dim r = Db.Rows("SELECT spot_syohin_su1, spot_syohin_amount1 FROM t_reservation WHERE company_cd = 'Y15'").Rows(0)
        Assert.Equal(3, CInt(r(0)))
        Assert.Equal(3000, CInt(r(1)))
    End Sub

    <Fact>
    Public Sub TheRegularBuyersPageShowsAgainAfterASpotReservation()
        Company("Y15")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y15")
            Find(Of RadioButton)(form, "rb_spot").Checked = True
            Press(form, "cb_new")
            Dim tabs = Find(Of TabControl)(form, "TabControl1")
            Assert.Equal("定期購入者", tabs.SelectedTab.Text)
            Assert.True(tabs.SelectedTab.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AReservationWithoutARequesterIsNotSaved()
        Company("Y13")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y13")
            FillPeriod(form, #2030-03-01#, #2030-03-31#)
            Find(Of Label)(form, "lbl_irai_id").Text = ""
            Press(form, "cb_update")
        End Using
        Application.DoEvents()

        Assert.Contains("依頼主を指定してください。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_reservation WHERE company_cd = 'Y13'")))
    End Sub

    <Fact>
    Public Sub TheShippingPlanListsLinesWithoutAndWithAPlannedDate()
        Company("Y14")
        Dim today = Date.Today
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1) VALUES (1, @p0, 'Y14', 1, N'CUST1', N'東京都'), (2, @p0, 'Y14', 1, N'CUST1', N'東京都')", today)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, sort_no, company_cd, Customer_id, Customer_name, syohin_id1, Syohin_su1, dentype, yotei_dt) " &
                "VALUES (1, @p0, 1, 1, 'Y14', 3, N'CUST3', 'P1', 1, 1, NULL), (2, @p0, 1, 1, 'Y14', 3, N'CUST3', 'P1', 2, 1, @p1)", today, today.AddDays(3))
        Dim messages = Dialogs.CollectMessages()

        Using form As New yoyaku.FrmHassouYotei
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y14", .gdt_season = today.AddDays(-30)})
            form.Show()
            Application.DoEvents()
            Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, list.RowCount)
            Assert.Equal("000001-001", list.Cells(0, 8).Value.ToString)

            Press(form, "cb_search_sumi")
            Assert.Equal(1, list.RowCount)
            Assert.Equal(2, CInt(list.Cells(0, 21).Value))
            Assert.Equal(today.AddDays(3), CDate(list.Cells(0, 2).Value).Date)
        End Using
    End Sub

    ''' <summary>Order 1 with two lines of P1 (row_no 1 sorted second, row_no 2 sorted first), both without a planned date.</summary>
    Private Shared Sub TwoLines(company As String)
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1) VALUES (1, @p0, @p1, 1, N'CUST1', N'東京都')", Date.Today, company)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, sort_no, company_cd, Customer_id, Customer_name, syohin_id1, Syohin_su1, syohin_id2, syohin_su2, dentype) " &
                "VALUES (1, @p0, 1, 2, @p1, 3, N'CUST3', 'P1', 1, 'P1', 1, 1), (1, @p0, 2, 1, @p1, 3, N'CUST3', 'P1', 2, 'P1', 2, 1)", Date.Today, company)
    End Sub

    Private Shared Function OpenPlan(company As String) As yoyaku.FrmHassouYotei
        Dim form As New yoyaku.FrmHassouYotei
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company, .gdt_season = Date.Today.AddDays(-30)})
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub APlannedDateIsSavedOnALineWhoseSecondProductWasCleared()
        Company("Y16")
        TwoLines("Y16")
        Dim messages = Dialogs.CollectMessages()
        Dim planned = Date.Today.AddDays(5)
        Using form = OpenPlan("Y16")
            Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Dim row = Enumerable.Range(0, list.RowCount).First(Function(r) CInt(list.Cells(r, 25).Value) = 1)
            list.Cells(row, 2).Value = planned.ToString("yyyy/MM/dd")
            list.Cells(row, 16).Value = Nothing
            list.Cells(row, 24).Value = 1
            Press(form, "cb_save")
        End Using

        Dim line = Db.Rows("SELECT yotei_dt, syohin_id2 FROM Buy_detail WHERE company_cd = 'Y16' AND row_no = 1").Rows(0)
        Assert.Equal(planned, CDate(line(0)).Date)
        Assert.Equal("", line(1).ToString)
    End Sub

    <Fact>
    Public Sub DeletingALineDeletesThatLineAndNotTheOneOfItsSortNumber()
        Company("Y17")
        TwoLines("Y17")
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Using form = OpenPlan("Y17")
            Dim list = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            list.ActiveRowIndex = Enumerable.Range(0, list.RowCount).First(Function(r) CInt(list.Cells(r, 25).Value) = 1)
            Press(form, "cb_delete")
        End Using

        Assert.Equal({"2"}, Db.Rows("SELECT row_no FROM Buy_detail WHERE company_cd = 'Y17'").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray())
    End Sub

    <Fact>
    Public Sub ThePlanListsThisMonthsLinesForACompanyWithoutASeason()
        Company("Y18")
        TwoLines("Y18")
        Dim messages = Dialogs.CollectMessages()
        Using form As New yoyaku.FrmHassouYotei
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y18", .gdt_season = Date.MinValue})
            form.Show()
            Application.DoEvents()
            Assert.Equal(2, Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.RowCount)
        End Using
        Assert.DoesNotContain("日付の指定が間違っています。", messages)
    End Sub

End Class
