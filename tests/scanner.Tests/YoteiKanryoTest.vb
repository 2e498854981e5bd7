Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>YoteiKanryo: the scan screens and the lists its menu opens, on orders of company 241.</summary>
Public Class YoteiKanryoTest

    Private Shared messages As List(Of String)

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>An order line with its printed tracking number (and the dates it already has).</summary>
    Private Shared Sub Order(denno As Integer, toiawase As String, yotei As Object, hasou As Object, Optional company As String = "241")
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = @p1 AND Denno = @p0", denno, company)
        Next
        If CInt(Db.Scalar("SELECT COUNT(*) FROM m_company WHERE company_cd = @p0", company)) = 0 Then
            Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES (@p0, N'スキャン商会')", company)
        End If
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name) VALUES (@p1, @p0, '2024-05-01', 1, N'依頼花子')", denno, company)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, Customer_id, Customer_name, syohin_id1, Syohin_su1, yotei_dt, hasou_dt, kibo_hi) " &
                "VALUES (@p4, @p0, '2024-05-01', 1, 1, 2, @p1, 'Y1', 2, @p2, @p3, @p3)", denno, "届先" & denno, yotei, hasou, company)
        ' The line's insert trigger writes its Print_status row; the label print sets the tracking number on it.
        Db.Exec("UPDATE Print_status SET Den_toiawase = @p1 WHERE company_cd = @p2 AND Denno = @p0", denno, toiawase, company)
    End Sub

    Private Shared Function Line(denno As Integer, Optional company As String = "241") As DataRow
        Return Db.Rows("SELECT yotei_dt, hasou_dt, kibo_hi FROM Buy_detail WHERE company_cd = @p1 AND Denno = @p0", denno, company).Rows(0)
    End Function

    ''' <summary>The reader types the number into the last row's first cell and ends it with Enter.</summary>
    Private Shared Function Scan(form As Form, text As String) As String
        Dim grid = Find(Of FpSpread)(form, "fp_list2")
        Dim sheet = grid.ActiveSheet
        Dim row = sheet.RowCount - 1
        sheet.SetActiveCell(row, 0)
        grid.Focus()
        grid.EditMode = True
        grid.EditingControl.Text = text
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(grid.EditingControl, {New KeyEventArgs(Keys.Enter)})
        Application.DoEvents()
        Return sheet.Cells(row, 1).Text
    End Function

    ''' <summary>Opens the screen the menu's button opens and scans into it; the results of each scan.
    ''' (Mono under Xvfb hangs when a form maximises itself inside Load between hiding and showing, so it starts maximised.)</summary>
    Private Shared Function ScanInto(Of T As {Form, New})(day As String, ParamArray scans() As String) As List(Of String)
        messages = Dialogs.CollectMessages()
        Dim results As New List(Of String)
        Using form As New T
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            If day IsNot Nothing Then Find(Of TextBox)(form, "dtp_hassou").Text = day
            For Each s In scans
                results.Add(Scan(form, s))
            Next
            Dim sheet = Find(Of FpSpread)(form, "fp_list2").ActiveSheet
            lastColors = Enumerable.Range(0, scans.Length).Select(Function(i) sheet.Rows(i).BackColor).ToList()
            lastCells = Enumerable.Range(0, scans.Length).Select(Function(i) sheet.Cells(i, 2).Text).ToList()
        End Using
        Return results
    End Function

    Private Shared lastColors As List(Of Color)
    Private Shared lastCells As List(Of String)

    <Fact>
    Public Sub ScanSetsThePlannedDate()
        Order(1, "241000000001", Nothing, Nothing)
        Dim results = ScanInto(Of YoteiKanryo.frm_yotei)("2024/06/10", "a241000000001b")
        Assert.StartsWith("OK", results(0))
        Assert.Equal(New Date(2024, 6, 10), CDate(Line(1)("yotei_dt")))
    End Sub

    <Fact>
    Public Sub ScanSetsTheShipDateAndWishDay()
        Order(2, "241000000002", Nothing, Nothing)
        Assert.StartsWith("OK", ScanInto(Of YoteiKanryo.frm_hassou)("2024/06/11", "241000000002")(0))
        Assert.Equal(New Date(2024, 6, 11), CDate(Line(2)("hasou_dt")))
        Assert.Equal(New Date(2024, 6, 11), CDate(Line(2)("kibo_hi")))
    End Sub

    <Fact>
    Public Sub ScanClearsThePlannedDate()
        Order(3, "241000000003", New Date(2024, 6, 1), Nothing)
        Assert.StartsWith("OK", ScanInto(Of YoteiKanryo.frm_yotei_kaijo)(Nothing, "c241000000003c")(0))
        Assert.True(IsDBNull(Line(3)("yotei_dt")))
    End Sub

    <Fact>
    Public Sub ScanClearsTheShipDateAndWishDay()
        Order(4, "241000000004", New Date(2024, 6, 1), New Date(2024, 6, 2))
        Assert.StartsWith("OK", ScanInto(Of YoteiKanryo.frm_hassou_kaijo)(Nothing, "241000000004")(0))
        Assert.True(IsDBNull(Line(4)("hasou_dt")))
        Assert.True(IsDBNull(Line(4)("kibo_hi")))
        Assert.Equal(New Date(2024, 6, 1), CDate(Line(4)("yotei_dt")))
    End Sub

    <Fact>
    Public Sub ScanFindsTheOrderOfACompanyCodeWithLeadingZeros()
        ' The screen matches company_cd = 001 unquoted: the code is compared as a number.
        Order(8, "001000000008", Nothing, Nothing, "001")
        Assert.StartsWith("OK", ScanInto(Of YoteiKanryo.frm_hassou)("2024/06/13", "001000000008")(0))
        Assert.Equal(New Date(2024, 6, 13), CDate(Line(8, "001")("hasou_dt")))
    End Sub

    <Fact>
    Public Sub NumberAlreadyShippedIsRefusedAndKeepsItsDate()
        Order(5, "241000000005", Nothing, New Date(2024, 6, 3))
        Assert.StartsWith("発送日設定済み", ScanInto(Of YoteiKanryo.frm_hassou)("2024/06/20", "a241000000005a")(0))
        Assert.Equal(Color.Yellow, lastColors(0))
        Assert.Equal(New Date(2024, 6, 3), CDate(Line(5)("hasou_dt")))
    End Sub

    <Fact>
    Public Sub UnknownNumberIsMarkedAndEachScanGetsItsOwnRow()
        Order(6, "241000000006", Nothing, Nothing)
        Dim results = ScanInto(Of YoteiKanryo.frm_yotei)("2024/06/12", "a999999999999b", "a241000000006b")
        Assert.Equal("該当データ無し", results(0))
        Assert.StartsWith("OK", results(1))
        Assert.Equal(Color.Red, lastColors(0))
        Assert.Equal("000006", lastCells(1))
    End Sub

    <Fact>
    Public Sub MalformedDateStopsTheScan()
        Order(7, "241000000007", Nothing, Nothing)
        ScanInto(Of YoteiKanryo.frm_yotei)("2024/13/45", "241000000007")
        Assert.Contains("発送日が指定されていないか、日付の形式が違っています。", messages)
        Assert.True(IsDBNull(Line(7)("yotei_dt")))
    End Sub

    Private Shared Function List(name As String, day As Date) As YoteiKanryo.Frm_Preview
        ProgramSettings.PointAtTestDatabase("YoteiKanryo")
        Dim form As New YoteiKanryo.Frm_Preview With {.list_name = name, .w_title = name, .idt_s = day, .idt_e = day}
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub UnshippedListHoldsPlannedLinesWithoutShipDate()
        Order(11, "241000000011", New Date(2031, 1, 5), Nothing)
        Order(12, "241000000012", New Date(2031, 1, 5), New Date(2031, 1, 5))
        Using form = List("mihasou", New Date(2031, 1, 5))
            Dim rows = form.ds.mihasouList.Rows.Cast(Of DataRow).Where(Function(r) r("company_cd").ToString = "241").ToList()
            Assert.Single(rows)
            Assert.Equal("241000000011", rows(0)("Den_toiawase"))
        End Using
    End Sub

    <Fact>
    Public Sub OffPlanListGivesEachLineItsReason()
        Order(13, "241000000013", New Date(2031, 2, 1), New Date(2031, 2, 9))
        Order(14, "241000000014", New Date(2031, 2, 9), New Date(2031, 2, 1))
        Order(15, "241000000015", Nothing, New Date(2031, 2, 9))
        Order(16, "241000000016", New Date(2031, 2, 9), New Date(2031, 2, 9))
        Using form = List("yoteigai", New Date(2031, 2, 9))
            Dim reasons = form.ds.mihasouList.Rows.Cast(Of DataRow).Where(Function(r) r("company_cd").ToString = "241").
                ToDictionary(Function(r) CInt(r("Denno")), Function(r) r("riyu").ToString)
            Assert.Equal(3, reasons.Count)
            Assert.Equal("予定日違い", reasons(13))
            Assert.Equal("発送日違い", reasons(14))
            Assert.Equal("予定日未設定", reasons(15))
        End Using
    End Sub

    <Fact>
    Public Sub CountListSumsPlannedAndShippedQuantities()
        Db.Exec("DELETE FROM m_syohin WHERE company_cd = '241'")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('241', 'Y1', N'梨', 500)")
        Order(21, "241000000021", New Date(2031, 3, 3), Nothing)
        Order(22, "241000000022", New Date(2031, 3, 3), New Date(2031, 3, 3))
        Dim started = Date.Now
        Using form = List("suryo", New Date(2031, 3, 3))
            Dim row = form.ds.yoteisyukei.Rows.Cast(Of DataRow).Single(Function(r) CInt(r("unionno")) = 2 AND r("item1").ToString = "梨")
            Assert.Equal(4, CInt(row("yoteisuryo")))
            Assert.Equal(2, CInt(row("suryo_z")))
            Find(Of Button)(form, "cb_print").PerformClick()
        End Using
        Assert.NotNull(Printed.PdfSince(started))
    End Sub

    ''' <summary>Enter in the last row of the release screens, on its number cell holding an emptied text, or on a result column.</summary>
    Private Shared Function EnterIn(Of T As {Form, New})(col As Integer, text As String) As String
        Using form As New T
            form.WindowState = FormWindowState.Maximized
            form.Show()
            Application.DoEvents()
            Dim grid = Find(Of FpSpread)(form, "fp_list2")
            Dim sheet = grid.ActiveSheet
            Dim rows = sheet.RowCount
            sheet.Cells(rows - 1, 0).Value = text
            sheet.SetActiveCell(rows - 1, col)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Invoke(grid, {New KeyEventArgs(Keys.Enter)})
            Application.DoEvents()
            Return sheet.RowCount - rows & "," & sheet.ActiveColumnIndex & "," & sheet.Cells(rows - 1, 1).Text
        End Using
    End Function

    <Fact>
    Public Sub EmptiedNumberIsNotLookedUpAndAddsNoRow()
        messages = Dialogs.CollectMessages()
        Assert.Equal("0,0,", EnterIn(Of YoteiKanryo.frm_hassou)(0, ""))
        Assert.Equal("0,0,", EnterIn(Of YoteiKanryo.frm_hassou_kaijo)(0, ""))
    End Sub

    <Fact>
    Public Sub EnterOnAResultColumnGoesBackToTheNumberColumn()
        messages = Dialogs.CollectMessages()
        Assert.Equal("0,0,", EnterIn(Of YoteiKanryo.frm_hassou_kaijo)(3, "241000000009"))
    End Sub

End Class
