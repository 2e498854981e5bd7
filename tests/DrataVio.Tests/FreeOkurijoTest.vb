Imports Xunit

''' <summary>003's free-layout slip: FreeOkurijo.StartModule on the queued KronekoB2 rows of slip type 234, filled into the layout workbook beside the program.</summary>
Public Class FreeOkurijoTest

    <Fact>
    Public Sub QueuedFreeSlipsArePrintedFromTheLayoutWorkbook()
        Db.Exec("DELETE FROM KronekoB2")
        For Each table In {"m_company", "User_DenType", "Buy", "Buy_detail", "buy_detail_syohin"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = 'FR1'")
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, company_tel, company_zip, hasusyori_kbn, tax_rates, tax_kbn) VALUES ('FR1', N'FREE FARM', '0120-000-000', '1000001', '0', 0.1, '1')")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, 'FR1', '234', N'フリー', '1', 0, 0, 'PDF', 'A4')")
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel) VALUES ('FR1', 7701, '2024-05-01', 1, N'IRAI HANAKO', '1000001', N'Tokyo 1-1', '03-1111-2222')")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, syohin_name1, Syohin_su1) VALUES ('FR1', 7701, '2024-05-01', 1, 1, 234, 2, N'TODOKE SABURO', '5300001', N'Osaka 2-2', '06-3333-4444', N'APPLE', 1)")
        Db.Exec("INSERT INTO KronekoB2 (company_cd, Denno, den_toroku_dt, row_no, dentype, ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn, nosi_print_kbn) " &
                "VALUES ('FR1', 7701, '2024-05-01', 1, '234', '2024', '05', '01', 1, 1, '1', '1', '1', '0', '1', '1', '1', '1', '1', '1', '1')")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)

        Using start As New FreeOkurijo.StartModule
            start.start("234", New cls.Cls_GlovalValiable With {.gs_company = "FR1"})
        End Using

        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        Dim pdf = Printed.PdfWith(started, "TODOKE SABURO")
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("7701", text)
        Assert.Contains("IRAI HANAKO", text)
        ' A product prints only when its master marks it for printing; APPLE has no master row.
        Assert.DoesNotContain("APPLE", text)
    End Sub

End Class
