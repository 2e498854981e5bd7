Imports Xunit

''' <summary>前年対比, 県別発送件数 and 売上集計表, each through the screen the menu opens, on orders the test writes.</summary>
Public Class SyukeiTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Gloval(company As String) As Object
        Dim g As New cls.Cls_GlovalValiable With {.gs_company = company, .gdt_season = New Date(2023, 1, 1)}
        g.ClsUnit.Hassou = True
        Return g
    End Function

    ' One order: a Buy row and its detail line of product S1 (qty, amount), the requester living in ken.
    Private Shared Sub Order(company As String, denno As Integer, dt As Date, qty As Integer, amount As Integer, ken As String, Optional custId As Integer = 1)
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1) VALUES (@p0, @p1, @p2, @p3, N'依頼者', @p4)", denno, dt, company, custId, ken)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, company_cd, Customer_id, Customer_name, Customer_add1, syohin_id1, Syohin_su1, Syohin_tanka1, Syohin_amount1, Soryo, dentype) " &
                "VALUES (@p0, @p1, 1, @p2, @p3, N'届け先', @p4, 'S1', @p5, 1000, @p6, 0, 1)", denno, dt, company, custId, ken, qty, amount)
    End Sub

    Private Shared Sub Company(company As String)
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, N'集計テスト')", company)
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, serchcd, company_cd, TANKA) VALUES ('S1', N'りんご', '1', @p0, 1000)", company)
    End Sub

    <Fact>
    Public Sub ZennenShowsTheMonthFiguresOfThisYearBesideLastYear()
        Company("951")
        Order("951", 1, New Date(2023, 3, 5), 3, 3000, "東京都")
        Order("951", 2, New Date(2022, 3, 10), 1, 1000, "東京都")
        Order("951", 3, New Date(2023, 4, 1), 2, 2000, "東京都")

        Using form As New syukei.frm_zennen
            form.SetValue(Gloval("951"))
            form.Show()
            Find(Of ListBox)(form, "lb_syohin").SelectedIndex = 0
            Find(Of TextBox)(form, "txt_nen").Text = "2023"
            Find(Of Button)(form, "cb_search").PerformClick()
            Dim sheet = DirectCast(Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").Sheets(0), FarPoint.Win.Spread.SheetView)
            Assert.Equal("3月", CStr(sheet.Cells(2, 0).Value))
            Assert.Equal(1, CInt(sheet.Cells(2, 1).Value))
            Assert.Equal(3, CInt(sheet.Cells(2, 2).Value))
            Assert.Equal(3000, CInt(sheet.Cells(2, 3).Value))
            Assert.Equal(1000, CInt(sheet.Cells(2, 6).Value))
            Assert.Equal(2000, CInt(sheet.Cells(3, 3).Value))
        End Using
    End Sub

    <Fact>
    Public Sub ZennenCountsLastYearsLeapDayInFebruary()
        Company("958")
        Order("958", 1, New Date(2024, 2, 29), 1, 1000, "東京都")

        Using form As New syukei.frm_zennen
            form.SetValue(Gloval("958"))
            form.Show()
            Find(Of ListBox)(form, "lb_syohin").SelectedIndex = 0
            Find(Of TextBox)(form, "txt_nen").Text = "2025"
            Find(Of Button)(form, "cb_search").PerformClick()
            Dim sheet = DirectCast(Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").Sheets(0), FarPoint.Win.Spread.SheetView)
            Assert.Equal("2月", CStr(sheet.Cells(1, 0).Value))
            Assert.Equal(1000, CInt(sheet.Cells(1, 6).Value))
        End Using
    End Sub

    <Fact>
    Public Sub KenbetuCountsTheOrdersOfEachPrefecture()
        Company("952")
        ' Other programs' tests may have added some prefectures already.
        Db.Exec("DELETE FROM KEN_DATA WHERE ID IN (13, 27)")
        Db.Exec("INSERT INTO KEN_DATA (KEN_NAME, BUNRUI_NAME, ID, SORTNO, SORTNO_TAKUHAI) VALUES (N'東京都', N'関東', 13, 3, 13), (N'大阪府', N'近畿', 27, 5, 27)")
        Order("952", 1, New Date(2023, 2, 1), 2, 2000, "東京都", 1)
        Order("952", 2, New Date(2023, 2, 2), 1, 500, "東京都", 2)
        Order("952", 3, New Date(2023, 2, 3), 4, 4000, "大阪府", 3)
        Order("952", 4, New Date(2024, 2, 3), 9, 9000, "大阪府", 3)

        Using form As New syukei.frm_kenbetu_syukei
            form.SetValue(Gloval("952"))
            form.Show()
            Find(Of ExTextBoxs.ExTextBox)(form, "txt_sdt").Text = "2023/01/01"
            Find(Of ExTextBoxs.ExTextBox)(form, "txt_edt").Text = "2023/12/31"
            Find(Of TabControl)(form, "TabControl1").SelectedIndex = 1
            Dim sheet = DirectCast(Find(Of FarPoint.Win.Spread.FpSpread)(form, "FpSpread2").Sheets(0), FarPoint.Win.Spread.SheetView)
            Dim tokyo = Enumerable.Range(0, sheet.RowCount).First(Function(r) CStr(sheet.Cells(r, 0).Value) = "東京都")
            Dim osaka = Enumerable.Range(0, sheet.RowCount).First(Function(r) CStr(sheet.Cells(r, 0).Value) = "大阪府")
            Assert.Equal(2, CInt(sheet.Cells(tokyo, 1).Value))
            Assert.Equal(2500, CInt(sheet.Cells(tokyo, 4).Value))
            Assert.Equal(4000, CInt(sheet.Cells(osaka, 4).Value))
        End Using
    End Sub

    <Fact>
    Public Sub UriageSyukeiTotalsTheProductsOfThePeriod()
        Company("953")
        Order("953", 1, New Date(2023, 5, 1), 2, 2000, "東京都")
        Order("953", 2, New Date(2023, 5, 20), 3, 3300, "東京都")
        Order("953", 3, New Date(2023, 7, 1), 5, 5000, "東京都")

        Using form As New syukei.Frm_uriage_syukei
            form.SetValue(Gloval("953"))
            form.w_title = "売上集計表"
            form.Show()
            Find(Of DateTimePicker)(form, "dtp_sdt").Value = New Date(2023, 5, 1)
            Find(Of DateTimePicker)(form, "dtp_edt").Value = New Date(2023, 5, 31)
            Find(Of ComboBox)(form, "cbo_syukei").SelectedIndex = 2
            Find(Of Button)(form, "cb_search").PerformClick()
            Assert.Equal("5", Find(Of Label)(form, "lbl_suryo").Text)
            Assert.Equal("5,300", Find(Of Label)(form, "lbl_amount").Text)
        End Using
    End Sub

    <Fact>
    Public Sub UriageSyukeiRefusesAConditionItsSliceDoesNotHold()
        Dim messages = Dialogs.CollectMessages()
        Using form As New syukei.Frm_uriage_syukei
            form.SetValue(Gloval("953"))
            form.Show()
            Find(Of ComboBox)(form, "cbo_syukei").SelectedIndex = 0
            Find(Of ComboBox)(form, "cbo_joken").SelectedIndex = 2
            Find(Of Button)(form, "cb_search").PerformClick()
            Assert.Equal("", Find(Of Label)(form, "lbl_amount").Text)
        End Using
        Assert.Contains("この集計区分では選択された条件は指定できません。", messages)
    End Sub

    <Fact>
    Public Sub UriageSyukeiOpensForACompanyWithoutASeasonFromToday()
        Dim g = Gloval("953")
        g.gdt_season = Date.MinValue
        Using form As New syukei.Frm_uriage_syukei
            form.SetValue(g)
            form.Show()
            Assert.Equal(Date.Today, Find(Of DateTimePicker)(form, "dtp_sdt").Value.Date)
        End Using
    End Sub

End Class
