Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状印刷's 印刷実行 (moduleHassou.PrintSlips): laser, B2 and free slips are queued, then printed through DrataVio and FreeOkurijo.</summary>
Public Class PrintRunTest

    Private Shared Sub Orders(company As String)
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status", "m_company", "User_DenType", "m_ctrl_toiawase"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, daihyo_name, company_zip, company_add1, company_tel, lcd, hasusyori_kbn, tax_rates, tax_kbn) VALUES (@p0, N'テスト商店', N'代表', '1000001', N'東京都千代田区', '03-0000-0000', '123456', '0', 0.1, '1')", company)
        ' Own tracking-number ranges: Yamato (carrier 1) from 1000000000-1, Japan Post (carrier 10) from 2000000000-1; the list, newest first, numbers the last order first.
        Db.Exec("INSERT INTO m_ctrl_toiawase (company_cd, gyosya_cd, syubetu, toiawase_s, toiawase_e, toiawase, wariatesu) VALUES (@p0, 1, '1', '100000000015', '100000000100', '100000000015', 10)", company)
        Db.Exec("INSERT INTO m_ctrl_toiawase (company_cd, gyosya_cd, syubetu, toiawase_s, toiawase_e, toiawase, wariatesu) VALUES (@p0, 10, '1', '200000000012', '200000000100', '200000000012', 10)", company)
        Dim n = 0
        For Each dentype In {"146", "146", "144", "144", "234"}
            n += 1
            If n Mod 2 = 1 Then Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, denflg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, @p0, @p1, N'送り状', '1', '1', @p2, 0, 0, 'PDF', 'A4')", company, dentype, If(n = 1, "1", "0"))
            Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, seikyu_cd) VALUES (@p0, @p1, @p2, 1, N'依頼花子', '1000001', N'東京都千代田区1-1', '03-1111-2222', 1)", company, n, Date.Today)
            Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, syohin_id1, syohin_name1, Syohin_su1, print_flg, print_su, print_su_koguti) " &
                    "VALUES (@p0, @p1, @p2, 1, 1, @p3, 2, @p4, '5300001', N'大阪府大阪市北区2-2', @p5, 'A1', N'APPLE', 1, '0', 1, 0)", company, n, Date.Today, CInt(dentype), "TODOKE " & n, "06-3333-000" & n)
        Next
    End Sub

    <Fact>
    Public Sub LaserB2AndFreeSlipsArePrintedWithTheirTrackingNumbers()
        Orders("341")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form = SlipPrintTest.Open("341", "0")
            Ui.Press(form, "cb_search_mi")
            Dim sheet = Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(5, sheet.RowCount)
            For i = 0 To 4
                sheet.Cells(i, 0).Value = True
            Next
            Dialogs.OnNextDialog(Sub(joken) Ui.Press(joken, "btn_next"))
            Ui.Press(form, "cb_search_sumi")
        End Using
        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Dim rows = Db.Rows("SELECT Denno, Den_toiawase FROM Print_status WHERE company_cd = '341' ORDER BY Denno")
        Assert.Equal({"200000000023", "200000000012", "100000000026", "100000000015"}, rows.Rows.Cast(Of DataRow).Take(4).Select(Function(r) r("Den_toiawase").ToString))
        For Each expected In {"06-3333-0001", "06-3333-0002", "1000-0000-0015", "1000-0000-0026", "TODOKE 5"}
            Assert.True(Printed.PdfWith(started, expected) IsNot Nothing, expected & " printed")
        Next
        Assert.Equal(5, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = '341' AND print_flg = '1'")))
    End Sub

End Class
