Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>送り状印刷 v3 and シール印刷: the sender list 037's menu opens, the sender's recipients ticked and their slips printed.</summary>
Public Class V3PrintTest

    Friend Shared Sub SenderWithRecipient(company As String)
        For Each table In {"Buy", "Buy_detail", "Customer", "Combination", "m_syohin", "User_DenType", "m_company"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name, daihyo_name, company_zip, company_add1, company_tel) VALUES (@p0, N'テスト商店', N'代表', '1000001', N'東京都千代田区', '03-0000-0000')", company)
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, denflg, syoki_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, @p0, '101', N'宅急便', '1', '1', '1', 0, 0, 'PDF', 'A4')", company)
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, syo_flg, print_flg, company_cd) VALUES ('A1', N'APPLE', 1200, '0', 1, @p0)", company)
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_tel, non_search_flg, send_flg, receive_flg) " &
                "VALUES (@p0, 1, N'依頼花子', 'ｲﾗｲ', '1000001', N'東京都千代田区1-1', '03-1111-2222', '0', '1', '0')", company)
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_tel, non_search_flg, send_flg, receive_flg, syohin_id, syohin_su) " &
                "VALUES (@p0, 2, N'TODOKE V3', 'ﾄﾄﾞｹ', '5300001', N'大阪府大阪市北区2-2', '06-3333-4444', '0', '0', '1', 'A1', 2)", company)
        Db.Exec("INSERT INTO Combination (Irainin_id, Todoke_id, company_cd) VALUES (1, 2, @p0)", company)
    End Sub

    ''' <summary>Opens the sender list, its recipients (cb_todoke), ticks the first and prints it through the conditions dialog.</summary>
    Private Shared Function PrintFirstRecipient(senders As Form, recipientsForm As String) As Integer
        Dim listed = -1
        Ui.OnShown(recipientsForm, Sub(todoke)
                                       Try
                                           Dim sheet = Ui.Find(Of FpSpread)(todoke, "fp_list").ActiveSheet
                                           listed = sheet.RowCount
                                           sheet.Cells(0, 3).Value = True
                                           Ui.OnShown("Frm_V3_PrintJoken", Sub(joken) Ui.Press(joken, "btn_next"))
                                           Ui.Press(todoke, "cb_print")
                                       Finally
                                           todoke.Close()
                                       End Try
                                   End Sub)
        senders.WindowState = FormWindowState.Maximized
        senders.Show()
        Application.DoEvents()
        Ui.Press(senders, "cb_todoke")
        Return listed
    End Function

    Private Shared Sub AssertPrinted(company As String, started As Date)
        Assert.NotNull(Printed.PdfWith(started, "530-0001"))
        Dim rows = Db.Rows("SELECT Customer_name, dentype, print_flg, syohin_id1, Syohin_su1 FROM Buy_detail WHERE company_cd = @p0", company)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("TODOKE V3", rows.Rows(0)("Customer_name"))
        Assert.Equal("101", rows.Rows(0)("dentype").ToString)
        Assert.Equal("1", rows.Rows(0)("print_flg").ToString)
        Assert.Equal(2, CInt(rows.Rows(0)("Syohin_su1")))
        Assert.Equal("依頼花子", Db.Scalar("SELECT Customer_name FROM Buy WHERE company_cd = @p0", company))
    End Sub

    <Fact>
    Public Sub TickedRecipientIsPrintedAndKeptAsAnOrder()
        SenderWithRecipient("381")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form As New hassou.Frm_irai
            form.SetValue(Ui.Glovals("381"))
            Assert.Equal(1, PrintFirstRecipient(form, "Frm_todoke"))
        End Using
        AssertPrinted("381", started)
    End Sub

    <Fact>
    Public Sub SealPrintPrintsTheTickedRecipient()
        SenderWithRecipient("382")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Using form As New hassou.Frm_irai_SealPrint
            form.SetValue(Ui.Glovals("382"))
            Assert.Equal(1, PrintFirstRecipient(form, "Frm_todoke_sealPrint"))
        End Using
        AssertPrinted("382", started)
    End Sub

End Class
