Imports Xunit

''' <summary>予約受付入力's other jobs (save and copy, delete, the customer menu, the detail list and its print), 発送予定計画 (FrmSyukkaYotei) with its detail and print.</summary>
Public Class YoyakuPlanTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(form As Control, name As String)
        DirectCast(form.Controls.Find(name, True)(0), IButtonControl).PerformClick()
    End Sub

    Private Shared Sub DoubleClickCell(spread As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        Dim r = spread.GetCellRectangle(0, 0, row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 2, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        GetType(FarPoint.Win.Spread.FpSpread).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Once the named preview is shown: 印刷, OK in the print dialog, then 閉じる.</summary>
    Private Shared Sub PrintWhenShown(formTypeName As String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim preview = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = formTypeName AndAlso x.Visible)
                               If preview Is Nothing Then Return
                               t.Stop()
                               Dim ok As New Timer With {.Interval = 200}
                               AddHandler ok.Tick, Sub()
                                                       Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault()
                                                       If f Is Nothing OrElse Not f.GetType().FullName.Contains("DialogForm") Then Return
                                                       ok.Stop()
                                                       DirectCast(f.AcceptButton, IButtonControl).PerformClick()
                                                   End Sub
                               ok.Start()
                               Press(preview, "cb_print")
                               preview.Close()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The text of the newest PDF cups-pdf wrote since a moment that holds the expected text.</summary>
    Private Shared Function PdfWith(started As Date, expected As String) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 60
            For Each f In dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).Where(Function(x) IO.File.GetLastWriteTime(x) >= started)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If text.Contains(expected) Then Return text
            Next
            Threading.Thread.Sleep(500)
        Next
        Return Nothing
    End Function

    Private Shared Sub Company(company As String)
        For Each table In {"m_company", "Customer", "Nyukin", "User_DenType", "m_syohin", "t_reservation", "Buy", "Buy_detail"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p0", company)
        Next
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, @p1)", company, "YOYAKU " & company)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('001', @p0, N'振込')", company)
        Db.Exec("INSERT INTO User_DenType (username, dentype, denname, hyoji_flg, denflg, sort_no, company_cd, gyosya_cd) VALUES (SYSTEM_USER, '1', N'宅配', '1', '1', 1, @p0, 1)", company)
        Db.Exec("INSERT INTO m_syohin (syohin_cd, syohin_name, tanka, serchcd, juryo, syo_flg, company_cd) VALUES ('P1', N'" & company & "', 1000, 'A1', 1, '0', @p0)", company)
        For i = 1 To 3
            Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_add1, keisyo, non_search_flg) VALUES (@p0, @p1, @p2, @p2, N'東京都', '001', '0')",
                    i, company, "CUST" & i)
        Next
    End Sub

    Private Shared Function OpenReservation(company As String, dts As Date, dte As Date) As yoyaku.FrmReservation
        Dim form As New yoyaku.FrmReservation
        form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = company})
        form.Show()
        Application.DoEvents()
        Find(Of Label)(form, "lbl_irai_id").Text = "1"
        Find(Of Label)(form, "lbl_seikyu_id").Text = "2"
        Find(Of Label)(form, "lbl_todoke_id").Text = "3"
        Find(Of ComboBox)(form, "cmb_period_syohins").SelectedIndex = 1
        Find(Of DateTimePicker)(form, "dtp_period_dts").Value = dts
        Find(Of DateTimePicker)(form, "dtp_period_dte").Value = dte
        Find(Of CheckBox)(form, "ckb_c_yobi1").Checked = True
        Return form
    End Function

    <Fact>
    Public Sub SaveAndCopyKeepsTheEntryForASecondReservation()
        Company("Y61")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y61", #2030-03-01#, #2030-03-31#)
            Press(form, "cb_copy")
            Assert.Equal("新規", Find(Of Label)(form, "lbl_mod").Text)
            Find(Of Label)(form, "lbl_todoke_id").Text = "2"
            Press(form, "cb_update")
        End Using

        Dim r = Db.Rows("SELECT reserve_no, todoke_id FROM t_reservation WHERE company_cd = 'Y61' ORDER BY reserve_no")
        Assert.Equal(2, r.Rows.Count)
        Assert.NotEqual(r.Rows(0)("reserve_no").ToString, r.Rows(1)("reserve_no").ToString)
        Assert.Equal({"3", "2"}, r.Rows.Cast(Of DataRow).Select(Function(x) x("todoke_id").ToString).ToArray())
    End Sub

    <Fact>
    Public Sub DeletingAReservationTakesItsOrdersWithIt()
        Company("Y62")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y62", #2030-03-01#, #2030-03-31#)
            Press(form, "b_create_yotei_p")
            Assert.Equal(4, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y62'")))
            Press(form, "cb_delete")
        End Using

        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_reservation WHERE company_cd = 'Y62'")))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = 'Y62'")))
    End Sub

    <Fact>
    Public Sub ARequesterRegisteredFromTheMenuBecomesTheReservationsRequester()
        Company("Y63")
        Dim messages = Dialogs.CollectMessages()
        Using form = OpenReservation("Y63", #2030-03-01#, #2030-03-31#)
            Find(Of Label)(form, "lbl_irai_id").Text = ""
            Db.Exec("DELETE FROM Customer WHERE company_cd = 'Y63' AND Customer_id = 1")
            Dim shown As String = ""
            Dialogs.OnNextDialog(Sub(cust)
                                     shown = cust.GetType().Name
                                     Find(Of Control)(cust, "txt_Customer_tel").Text = "0312345678"
                                     Find(Of Control)(cust, "txt_customer_name").Text = "新規依頼主"
                                     Find(Of Control)(cust, "txt_Customer_kana").Text = "ｼﾝｷ"
                                     Press(cust, "cb_update")
                                     cust.Close()
                                 End Sub)
            Press(form, "cb_irai")
            Assert.Equal("Frm_cust", shown)
            Assert.Equal("新規依頼主", Find(Of Label)(form, "lbl_irai_name").Text)
            Press(form, "cb_update")
        End Using

        Dim id = Db.Scalar("SELECT Customer_id FROM Customer WHERE company_cd = 'Y63' AND Customer_name = N'新規依頼主'").ToString
        Assert.Equal(id, Db.Scalar("SELECT irai_id FROM t_reservation WHERE company_cd = 'Y63'").ToString)
    End Sub

    ''' <summary>Order 1 of customer 1, one line of P1 (2 pieces) to customer 3, planned on the given date.</summary>
    Private Shared Sub PlannedLine(company As String, planned As Date?)
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1) VALUES (1, @p0, @p1, 1, N'CUST1', N'東京都')", Date.Today, company)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, sort_no, company_cd, Customer_id, Customer_name, syohin_id1, syohin_name1, Syohin_tanka1, Syohin_su1, Syohin_amount1, dentype, yotei_dt) " &
                "VALUES (1, @p0, 1, 1, @p1, 3, N'CUST3', 'P1', @p2, 1000, 2, 2000, 1, @p3)", Date.Today, company, company, If(planned, CObj(DBNull.Value)))
    End Sub

    <Fact>
    Public Sub TheProductsAssignedOrdersAreListedAndPrinted()
        Company("Y64")
        PlannedLine("Y64", Date.Today.AddDays(3))
        Dim messages = Dialogs.CollectMessages()
        ' 予約受付入力's stock grid: the product's row below the totals, its planned day, and 割当数 opening the detail.
        Dim customer As String = Nothing, started As Date
        Using reservation As New yoyaku.FrmReservation
            reservation.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y64"})
            reservation.Show()
            Application.DoEvents()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(reservation, "fp_list")
            Assert.Equal("P1", grid.ActiveSheet.Cells(1, 1).Value.ToString)
            Assert.Equal(2, CInt(grid.ActiveSheet.Cells(1, 4).Value))
            Assert.Equal(2, CInt(grid.ActiveSheet.Cells(1, 5 + 3).Value))
            Dialogs.OnNextDialog(Sub(detail)
                                     customer = Find(Of FarPoint.Win.Spread.FpSpread)(detail, "fp_list").ActiveSheet.Cells(0, 5).Value.ToString
                                     PrintWhenShown("FrmPreview")
                                     started = Date.Now
                                     Press(detail, "cb_print")
                                     detail.Close()
                                 End Sub)
            DoubleClickCell(grid, 1, 4)
        End Using
        Assert.Equal("CUST3", customer)
        Assert.NotNull(PdfWith(started, "Y64"))
    End Sub

    <Fact>
    Public Sub TheShippingPlanMarksHolidaysAndPlannedDatesAndItsDetailSetsAndClearsThePlannedDate()
        Company("Y65")
        Dim today = Date.Today
        PlannedLine("Y65", today.AddDays(3))
        Dim messages = Dialogs.CollectMessages()
        Dim glovals As New cls.Cls_GlovalValiable With {.gs_company = "Y65", .gdt_season = today.AddDays(-30)}
        Using form As New yoyaku.FrmSyukkaYotei
            form.SetValue(glovals)
            form.Show()
            Application.DoEvents()
            Dim cal = Find(Of GrapeCity.Win.Calendar.GcCalendar)(form, "mtc_cal")
            Dim newYear = New Date(today.Year + If(today.Month = 1, 0, 1), 1, 1)
            Assert.Equal(GrapeCity.Win.Calendar.DayType.SetDayHoliday, cal.HolidayStyles(0).Holidays.GetTypeOfDay(newYear, Nothing))
            Dim planned = today.AddDays(3)
            Assert.Contains(GrapeCity.Win.Calendar.DayType.SetDayHoliday, {cal.HolidayStyles(1).Holidays.GetTypeOfDay(planned, Nothing), cal.HolidayStyles(2).Holidays.GetTypeOfDay(planned, Nothing)})

            ' The 商品別 grid: the planned day's column, then 割当数 (all OFF and save clears the date) and 未割当数 (all ON sets today).
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
            Assert.Equal("P1", grid.ActiveSheet.Cells(1, 1).Value.ToString)
            Dim day = Enumerable.Range(4, grid.ActiveSheet.ColumnCount - 4).First(Function(c) CDate(grid.ActiveSheet.ColumnHeader.Cells(1, c).Value) = planned)
            Assert.Equal(2, CInt(grid.ActiveSheet.Cells(1, day).Value))
            For Each column In {3, 2}
                Dialogs.OnNextDialog(Sub(detail)
                                         Press(detail, If(column = 3, "cb_off", "cb_on"))
                                         Press(detail, "cb_save")
                                         detail.Close()
                                     End Sub)
                DoubleClickCell(grid, 1, column)
                If column = 3 Then Assert.True(IsDBNull(Db.Scalar("SELECT yotei_dt FROM Buy_detail WHERE company_cd = 'Y65'")))
            Next
        End Using
        Assert.Equal(today, CDate(Db.Scalar("SELECT yotei_dt FROM Buy_detail WHERE company_cd = 'Y65'")).Date)
    End Sub

    <Fact>
    Public Sub TheWeekListsAnOrderOnEachOfTwoDaysItIsPlannedFor()
        Company("Y68")
        Dim today = Date.Today
        ' The week tab starts on this week's Monday (a Sunday goes back a week).
        Dim first = If(today.DayOfWeek = DayOfWeek.Sunday, today.AddDays(-7), today.AddDays(1 - CInt(today.DayOfWeek)))
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, Customer_id, Customer_name, Customer_add1) VALUES (1, @p0, 'Y68', 1, N'CUST1', N'東京都')", today)
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, sort_no, company_cd, Customer_id, Customer_name, syohin_id1, syohin_name1, Syohin_su1, dentype, yotei_dt) " &
                "VALUES (1, @p0, 1, 1, 'Y68', 3, N'CUST3', 'P1', N'P1', 1, 1, @p1), (1, @p0, 2, 2, 'Y68', 3, N'CUST3', 'P1', N'P1', 1, 1, @p2)", today, first, first.AddDays(1))
        Dim messages = Dialogs.CollectMessages()

        Using form As New yoyaku.FrmSyukkaYotei
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y68", .gdt_season = today.AddDays(-30)})
            form.Show()
            Application.DoEvents()
            Find(Of GrapeCity.Win.Containers.GcTabControl)(form, "GcTabControl1").SelectedIndex = 1
            Application.DoEvents()
            Dim week = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list2").ActiveSheet
            Assert.Equal(first, CDate(week.ColumnHeader.Cells(1, 0).Value))
            For Each column In {0, 4}
                Assert.Contains(Enumerable.Range(0, week.RowCount), Function(r) If(week.Cells(r, column).Value, "").ToString.Contains("CUST1"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheMonthsPlanPrintsAsACalendar()
        Company("Y66")
        Dim today = Date.Today
        PlannedLine("Y66", today)
        Dim messages = Dialogs.CollectMessages()

        Using form As New yoyaku.FrmSyukkaYotei
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y66", .gdt_season = today.AddDays(-30)})
            form.Show()
            Application.DoEvents()
            PrintWhenShown("FrmListYoteiPreview")
            Dim started = Date.Now
            Press(form, "cb_print")
            Assert.NotNull(PdfWith(started, "Y66"))
        End Using
    End Sub

    <Fact>
    Public Sub AllOnInTheDetailIsSavedWhenClosingIsAnsweredYes()
        Company("Y67")
        PlannedLine("Y67", Nothing)
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Using form As New yoyaku.FrmSyukkaYotei
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y67", .gdt_season = Date.Today.AddDays(-30)})
            form.Show()
            Application.DoEvents()
            Dialogs.OnNextDialog(Sub(detail)
                                     Press(detail, "cb_on")
                                     detail.Close()
                                 End Sub)
            DoubleClickCell(Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list"), 1, 2)
        End Using

        Assert.Contains("表示されているデータには変更が加えられています。保存しますか？", messages)
        Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT yotei_dt FROM Buy_detail WHERE company_cd = 'Y67'")).Date)
    End Sub

    <Fact>
    Public Sub AllOffInTheDetailIsSavedBeforeItsReservationOpensWhenAnsweredYes()
        Company("Y69")
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Using reservation = OpenReservation("Y69", Date.Today.AddDays(1), Date.Today.AddDays(28))
            Press(reservation, "b_create_yotei_p")
        End Using
        Assert.NotEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = 'Y69' AND yotei_dt IS NOT NULL")))
        ' The reservation the detail opens is closed as soon as it shows.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    Dim shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "FrmReservation" AndAlso f.Visible)
                                    If shown Is Nothing Then Return
                                    closer.Stop()
                                    shown.Close()
                                End Sub
        closer.Start()
        Using form As New yoyaku.FrmSyukkaYotei
            form.SetValue(New cls.Cls_GlovalValiable With {.gs_company = "Y69", .gdt_season = Date.Today.AddDays(-30)})
            form.Show()
            Application.DoEvents()
            Dialogs.OnNextDialog(Sub(detail)
                                     Press(detail, "cb_off")
                                     ' The first line's reservation button, pressed as a user does: the cell made active, then Space.
                                     Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(detail, "fp_list")
                                     grid.ActiveSheet.SetActiveCell(0, 0)
                                     GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
                                     detail.Close()
                                 End Sub)
            DoubleClickCell(Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list"), 1, 3)
        End Using

        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy_detail WHERE company_cd = 'Y69' AND yotei_dt IS NOT NULL")))
    End Sub

End Class
