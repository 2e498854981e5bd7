Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状印刷: frm_denprint as 037's menu opens it, printing the ticked unprinted slips.</summary>
Public Class SlipPrintTest

    Friend Shared Sub Order(company As String, denno As Integer, dentype As String, todoke As String)
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status", "m_company", "User_DenType"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, daihyo_name, company_zip, company_add1, company_tel) VALUES (@p0, N'テスト商店', N'代表', '1000001', N'東京都千代田区', '03-0000-0000')", company)
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, denflg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, @p0, @p1, N'宅急便', '1', '1', '1', 0, 0, 'PDF', 'A4')", company, dentype)
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, seikyu_cd) VALUES (@p0, @p1, @p2, 1, N'依頼花子', '1000001', N'東京都千代田区1-1', '03-1111-2222', 1)", company, denno, Date.Today)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, syohin_id1, syohin_name1, Syohin_su1, print_flg, print_su, print_su_koguti) " &
                "VALUES (@p0, @p1, @p2, 1, 1, @p3, 2, @p4, '5300001', N'大阪府大阪市北区2-2', '06-3333-4444', 'A1', N'APPLE', 1, '0', 1, 0)", company, denno, Date.Today, CInt(dentype), todoke)
    End Sub

    Friend Shared Function Open(company As String, querykbn As String) As hassou.frm_denprint
        ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
        Dim form As New hassou.frm_denprint
        form.SetValue(Ui.Glovals(company))
        form.is_querykbn = querykbn
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub TickedSlipIsPrintedAndMarkedPrinted()
        Order("312", 31201, "101", "TODOKE TARO")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("312", "0")
            Ui.Press(form, "cb_search_mi")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            sheet.Cells(0, 0).Value = True
            Dim started = Date.Now.AddSeconds(-1)
            Dialogs.OnNextDialog(Sub(joken) Ui.Press(joken, "btn_next"))
            Ui.Press(form, "cb_search_sumi")
            Dim pdf = Printed.PdfWith(started, "530-0001")
            Assert.NotNull(pdf)
            Assert.Contains("530-0001", Printed.Text(pdf))
        End Using
        Assert.Equal("1", Db.Scalar("SELECT print_flg FROM Buy_detail WHERE company_cd = '312' AND Denno = 31201"))
    End Sub

    <Fact>
    Public Sub OpensForACompanyWithoutASeasonListingThisMonth()
        Order("930", 93001, "101", "NO SEASON")
        Dim messages = Dialogs.CollectMessages()
        ProgramSettings.PointAtTestDatabase("hassou", "TAKUHAIPConnectionString")
        Using form As New hassou.frm_denprint With {.is_querykbn = "0"}
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "930"})
            form.Show()
            Application.DoEvents()
            Assert.Equal(1, Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet.RowCount)
        End Using
        Assert.Empty(messages)
    End Sub

End Class
