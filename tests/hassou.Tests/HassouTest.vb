Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>発送完了登録: frm_hassou as 037's menu opens it; ship dates set by hand or by scanning the slips' tracking numbers.</summary>
Public Class HassouTest

    Private Shared Function Open(company As String) As hassou.frm_hassou
        Dim form As New hassou.frm_hassou
        form.SetValue(Ui.Glovals(company))
        form.WindowState = FormWindowState.Maximized
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub TickedLinesAreSavedShippedToday()
        SlipPrintTest.Order("324", 32401, "101", "HASSOU TODOKE")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("324")
            Assert.Equal(1, Ui.Find(Of FpSpread)(form, "fp_list").ActiveSheet.RowCount)
            Ui.Press(form, "cb_on")
            Ui.Press(form, "cb_save")
        End Using
        Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '324'")))
        Assert.Equal(Date.Today, CDate(Db.Scalar("SELECT kibo_hi FROM Buy_detail WHERE company_cd = '324'")))
        Assert.Equal(1, CInt(Db.Scalar("SELECT Syohin_su1 FROM Buy_detail WHERE company_cd = '324'")))
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub ScannedTrackingNumbersSetTheShipDateOnce()
        SlipPrintTest.Order("325", 32501, "101", "SCAN TODOKE")
        Db.Exec("INSERT INTO Print_status (Denno, Den_toiawase, den_toroku_dt, row_no, company_cd) VALUES (32501, '325000000011', @p0, 1, '325')", Date.Today)
        Dim day = Date.Today.AddDays(2)
        Dim results As New List(Of String)
        Using form = Open("325")
            Ui.Find(Of TabControl)(form, "TabControl1").SelectedIndex = 1
            Application.DoEvents()
            Ui.Find(Of Control)(form, "dtp_hassou").Text = day.ToString("yyyy/MM/dd")
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list2")
            Dim sheet = spread.ActiveSheet
            For Each scanned In {"325000000011", "325000000011", "999999999999"}
                Dim row = sheet.RowCount - 1
                sheet.Cells(row, 0).Value = scanned
                sheet.SetActiveCell(row, 0)
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {New KeyEventArgs(Keys.Enter)})
                results.Add(CStr(sheet.Cells(row, 1).Value))
            Next
            Assert.Equal(4, sheet.RowCount)
        End Using
        Assert.Equal({"OK    届け先名:SCAN TODOKE", "発送日設定済み    届け先名:SCAN TODOKE", "該当データ無し"}, results)
        Assert.Equal(day, CDate(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '325'")))
    End Sub

    ''' <summary>Enter on the last scan row whose cell was edited and left empty: nothing is looked up and no row is added.</summary>
    <Fact>
    Public Sub EmptyScanCellStaysPut()
        SlipPrintTest.Order("372", 37201, "101", "EMPTY SCAN")
        Dim messages = Dialogs.CollectMessages()
        Using form = Open("372")
            Ui.Find(Of TabControl)(form, "TabControl1").SelectedIndex = 1
            Application.DoEvents()
            Dim spread = Ui.Find(Of FpSpread)(form, "fp_list2")
            Dim sheet = spread.ActiveSheet
            sheet.Cells(sheet.RowCount - 1, 0).Value = ""
            sheet.SetActiveCell(sheet.RowCount - 1, 0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal(1, sheet.RowCount)
            Assert.Null(sheet.Cells(0, 1).Value)
        End Using
        Assert.Empty(messages)
    End Sub

    ''' <summary>Opened as the menu opens it (modal, not maximised beforehand), the Yamato button shows once Load has run and takes the service's ship date; a parcel not yet shipped keeps no ship date.</summary>
    <Fact>
    Public Sub YamatoServiceWorkDateBecomesTheShipDate()
        SlipPrintTest.Order("371", 37101, "101", "YAMATO TODOKE")
        Db.Exec("UPDATE m_company SET b2members_id = '037100000001', b2members_eda = '01', b2members_pass = 'kuroneko' WHERE company_cd = '371'")
        Db.Exec("UPDATE User_DenType SET gyosya_cd = '1' WHERE company_cd = '371'")
        Db.Exec("INSERT INTO Print_status (Denno, Den_toiawase, den_toroku_dt, row_no, company_cd) VALUES (37101, '371000000012', @p0, 1, '371')", Date.Today)
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, print_flg, print_su, print_su_koguti) VALUES ('371', 37101, @p0, 2, 2, 101, 2, 'YAMATO TODOKE2', '1', 1, 0)", Date.Today)
        Db.Exec("INSERT INTO Print_status (Denno, Den_toiawase, den_toroku_dt, row_no, company_cd) VALUES (37101, '371000000023', @p0, 2, '371')", Date.Today)
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim data = IO.Path.Combine(IO.Path.GetTempPath(), "yamato" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(data)
        IO.File.WriteAllText(IO.Path.Combine(data, "members.txt"), "037100000001" & vbTab & "01" & vbTab & "kuroneko" & vbLf)
        Dim shipped = Date.Today.AddDays(-1)
        IO.File.WriteAllText(IO.Path.Combine(data, "parcels.txt"), "371000000012" & vbTab & "配達完了" & vbTab & shipped.ToString("MMdd") & vbLf & "371000000023" & vbTab & "荷物受付" & vbTab & vbLf)
        Dim server = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --data ""{2}""", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yamato", "yamato.dll"), port, data)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim settings = DirectCast(Reflection.Assembly.Load("DrataVio").GetType("DrataVio.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        Dim url = settings("DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService")
        Try
            server.StandardOutput.ReadLine()
            settings("DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService") = "http://127.0.0.1:" & port & "/consistent2/cts"
            Dim messages = Dialogs.CollectMessages()
            Dim shown As Boolean
            Using form As New hassou.frm_hassou
                form.SetValue(Ui.Glovals("371"))
                Ui.OnShown("frm_hassou", Sub(f)
                                             shown = Ui.Find(Of Button)(f, "cb_sollatec").Visible
                                             Ui.Press(f, "cb_sollatec")
                                             f.Close()
                                         End Sub)
                form.ShowDialog()
            End Using
            Assert.True(shown)
            Assert.Empty(messages)
        Finally
            settings("DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService") = url
            server.Kill()
            server.WaitForExit()
            server.Dispose()
            IO.Directory.Delete(data, True)
        End Try
        Assert.Equal(shipped, CDate(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '371' AND row_no = 1")))
        Assert.IsType(Of DBNull)(Db.Scalar("SELECT hasou_dt FROM Buy_detail WHERE company_cd = '371' AND row_no = 2"))
    End Sub

End Class
