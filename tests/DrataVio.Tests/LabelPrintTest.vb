Imports Xunit

''' <summary>The label printing that 031's 送り状印刷 starts: DrataVio.StartModule on the queued KronekoB2 rows.</summary>
Public Class LabelPrintTest

    Private Shared Function Global001() As cls.Cls_GlovalValiable
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = "001"
        Return g
    End Function

    Private Shared Sub QueueOrder(denno As Integer, dentype As String, toiawase As String, todokeName As String)
        Db.Exec("DELETE FROM KronekoB2")
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = '001' AND Denno = @p0", denno)
        Next
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '001' AND dentype = @p0", dentype)
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '001', @p0, N'送り状', '1', 0, 0, 'PDF', 'A4')", dentype)
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel) VALUES ('001', @p0, '2024-05-01', 1, N'IRAI HANAKO', '1000001', N'Tokyo Chiyoda 1-1', '03-1111-2222')", denno)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, dentype, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, syohin_name1, Syohin_su1) VALUES ('001', @p0, '2024-05-01', 1, @p1, 2, @p2, '5300001', N'Osaka Kita 2-2', '06-3333-4444', N'APPLE', 1)", denno, CInt(dentype), todokeName)
        Db.Exec("INSERT INTO Print_status (company_cd, Denno, den_toroku_dt, row_no, Kanri_no) VALUES ('001', @p0, '2024-05-01', 1, @p0)", denno)
        Db.Exec("INSERT INTO KronekoB2 (company_cd, Denno, den_toroku_dt, row_no, dentype, Den_toiawase, ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, irai_print_kbn, ukedt_print_kbn, ukeno_print_kbn, custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn) " &
                "VALUES ('001', @p0, '2024-05-01', 1, @p1, @p2, '2024', '05', '01', 1, 1, '1', '1', '1', '1', '1', '1', '1', '1', '1')", denno, dentype, toiawase)
    End Sub

    <Fact>
    Public Sub YamatoLabelsArePrintedAndTheTrackingNumberWrittenBack()
        QueueOrder(9101, "144", "123456789012", "TODOKE TARO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)

        Using start As New DrataVio.StartModule
            start.start("144", Global001())
        End Using

        Assert.Empty(messages)
        Dim pdf = Printed.PdfWith(started, "1234-56")
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        ' The recipient's zip and phone and the start of the tracking number (names are drawn in the CJK font, not as plain strings).
        Assert.Contains("530-0001", text)
        Assert.Contains("TEL.06-3333-4444", text)
        Assert.Contains("1234-56", text)
        Assert.Equal("123456789012", Db.Scalar("SELECT Den_toiawase FROM Print_status WHERE Denno = 9101"))
    End Sub

    <Fact>
    Public Sub JapanPostLabelsArePrintedAndTheTrackingNumberWrittenBack()
        QueueOrder(9102, "146", "234567890123", "YUBIN JIRO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)

        Using start As New DrataVio.StartModule
            start.start("146", Global001())
        End Using

        Assert.Empty(messages)
        Dim pdf = Printed.PdfWith(started, "YUBIN JIRO")
        Assert.NotNull(pdf)
        Dim text = Printed.Text(pdf)
        Assert.Contains("530-0001", text)
        Assert.Contains("06-3333-4444", text)
        Assert.Equal("234567890123", Db.Scalar("SELECT Den_toiawase FROM Print_status WHERE Denno = 9102"))
    End Sub

    <Fact>
    Public Sub PreviewedLabelsArePrintedFromThePreview()
        QueueOrder(9113, "144", "345678901234", "PREVIEW TARO")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim pre = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.GetType().Name = "Frm_Preview_Free" AndAlso x.Visible)
                               If pre Is Nothing Then Return
                               t.Stop()
                               For i = 1 To 20
                                   Application.DoEvents()
                                   Threading.Thread.Sleep(50)
                               Next
                               DirectCast(pre.Controls.Find("cb_print", True)(0), Button).PerformClick()
                           End Sub
        t.Start()

        Using start As New DrataVio.StartModule
            start.start("144", Global001(), False, True)
        End Using

        Assert.Empty(messages)
        Assert.NotNull(Printed.PdfWith(started, "3456-78"))
    End Sub

    <Fact>
    Public Sub AJapanPostCashOnDeliverySlipWithNoAmountStillPrints()
        ' A rounding code other than the three the company form offers leaves the slip's amount empty.
        QueueOrder(9114, "159", "456789012345", "BETU SABURO")
        Db.Exec("UPDATE m_company SET hasusyori_kbn = '9' WHERE company_cd = '001'")
        Dim messages = Dialogs.CollectMessages()
        Dim started = Date.Now.AddSeconds(-1)
        Try
            Using start As New DrataVio.StartModule
                start.start("159", Global001())
            End Using
        Finally
            Db.Exec("UPDATE m_company SET hasusyori_kbn = '0' WHERE company_cd = '001'")
        End Try

        Assert.Empty(messages)
        Assert.NotNull(Printed.PdfWith(started, "4567-8901-2345"))
    End Sub

    <Fact>
    Public Sub ARequesterShippingToThemselvesGetsTheCompanyNameOnItsOwnLine()
        ' Requester and recipient are one customer, and the requester block prints the company's details (kind 2).
        QueueOrder(9115, "146", "567890123456", "JIBUN SHIRO")
        Db.Exec("UPDATE Buy_detail SET Customer_id = 1 WHERE company_cd = '001' AND Denno = 9115")
        Db.Exec("UPDATE KronekoB2 SET irai_print_kbn = '2'")
        Db.Exec("UPDATE m_company SET company_add2 = 'HONCHO 3', company_name = 'ACME SHOTEN' WHERE company_cd = '001'")
        Dim globals = GetType(DrataVio.StartModule).Assembly.GetType("DrataVio.Mod_variable")
        globals.GetField("ClsGloval").SetValue(Nothing, Global001())
        globals.GetField("gs_dentype").SetValue(Nothing, "146")
        Dim started = Date.Now.AddSeconds(-1)
        Dim slip As New DrataVio.Cpt_A4_laser_780
        Try
            slip.ue_query(0, 0, False)
        Finally
            Db.Exec("UPDATE m_company SET company_add2 = NULL, company_name = N'' WHERE company_cd = '001'")
        End Try
        slip.pd.PrinterSettings.PrinterName = "PDF"
        slip.pd.Print()

        Dim text = Printed.Text(Printed.PdfWith(started, "JIBUN SHIRO"))
        ' All four parts of the slip print the address and the name on lines of their own.
        Assert.Contains("ACME SHOTEN", text)
        Assert.DoesNotContain("HONCHO 3ACME SHOTEN", text)
    End Sub

    <Fact>
    Public Sub AnA5PreviewDrawnAgainKeepsEveryLabel()
        ' The trial slips (test mode): three sample rows, one A5 label a page.
        Dim globals = GetType(DrataVio.StartModule).Assembly.GetType("DrataVio.Mod_variable")
        globals.GetField("ClsGloval").SetValue(Nothing, Global001())
        globals.GetField("gs_dentype").SetValue(Nothing, "151")
        Dim slip As New DrataVio.Cpt_A5_laser
        slip.ue_query(0, 0, True)
        ' The preview control prints the document again whenever its zoom changes, with the print range left at all pages.
        Dim pages As New List(Of Integer)
        For Each pass In {1, 2}
            Dim preview As New Printing.PreviewPrintController
            slip.pd.PrintController = preview
            slip.pd.Print()
            pages.Add(preview.GetPreviewPageInfo().Length)
        Next
        Assert.Equal({3, 3}, pages)
    End Sub

    <Fact>
    Public Sub AnA4DeliverySlipCountsEveryPageOnItsFirstPreview()
        ' The trial slips: three sample rows, two A5 slips a page, so two pages.
        Dim globals = GetType(DrataVio.StartModule).Assembly.GetType("DrataVio.Mod_variable")
        globals.GetField("ClsGloval").SetValue(Nothing, Global001())
        globals.GetField("gs_dentype").SetValue(Nothing, "244")
        Dim slip As New DrataVio.Cpt_A5_inkjet_tyaku_a4
        slip.ue_query(0, 0, True)
        Dim preview As New Printing.PreviewPrintController
        slip.pd.PrintController = preview
        slip.pd.Print()
        Assert.Equal(2, preview.GetPreviewPageInfo().Length)
        Assert.Equal(2, slip.il_totalpage)
    End Sub

    <Fact>
    Public Sub AnA4CollectSlipsFirstJobCanBeARangeFromPageTwo()
        ' The trial slips: three sample rows, two a page. The first job after the query prints page 2 alone.
        Dim globals = GetType(DrataVio.StartModule).Assembly.GetType("DrataVio.Mod_variable")
        globals.GetField("ClsGloval").SetValue(Nothing, Global001())
        globals.GetField("gs_dentype").SetValue(Nothing, "252")
        Dim slip As New DrataVio.Cpt_A5_laser_collect_a4_new
        slip.ue_query(0, 0, True)
        slip.pd.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
        slip.pd.PrinterSettings.FromPage = 2
        slip.pd.PrinterSettings.ToPage = 2
        Dim preview As New Printing.PreviewPrintController
        slip.pd.PrintController = preview
        slip.pd.Print()
        Assert.Equal(1, preview.GetPreviewPageInfo().Length)
    End Sub

    <Fact>
    Public Sub AnA4CollectSlipQueriedAgainPrintsARangeOfItsNewRows()
        ' One queued order (one page) is previewed; the same slip then takes the three sample rows (two pages) and prints page 2.
        QueueOrder(9190, "252", "678901234567", "SAIDO GORO")
        Dim globals = GetType(DrataVio.StartModule).Assembly.GetType("DrataVio.Mod_variable")
        globals.GetField("ClsGloval").SetValue(Nothing, Global001())
        globals.GetField("gs_dentype").SetValue(Nothing, "252")
        Dim slip As New DrataVio.Cpt_A5_laser_collect_a4_new
        slip.ue_query(0, 0, False)
        slip.pd.PrintController = New Printing.PreviewPrintController
        slip.pd.Print()
        slip.ue_query(0, 0, True)
        slip.pd.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
        slip.pd.PrinterSettings.FromPage = 2
        slip.pd.PrinterSettings.ToPage = 2
        Dim preview As New Printing.PreviewPrintController
        slip.pd.PrintController = preview
        slip.pd.Print()
        Assert.Equal(1, preview.GetPreviewPageInfo().Length)
    End Sub

End Class
