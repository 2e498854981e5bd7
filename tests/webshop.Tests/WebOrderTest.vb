Imports Xunit

''' <summary>The web shop link (Cls_takuhai) against the shop stand-in, reached through WebTakuhai.ini.</summary>
Partial Public Class WebOrderTest
    Implements IDisposable

    Private server As Process
    Private data As String
    Private ini As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebTakuhai.ini")
    Private TakuhaiIni As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")

    Public Sub New()
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        data = IO.Path.Combine(IO.Path.GetTempPath(), "webshop" & Guid.NewGuid().ToString("N"))
        server = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --data ""{2}"" --user shop --pass secret", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "webshop", "webshop.dll"), port, data)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Plugin.cmnModule.SetIniFile(ini, "web", "url", "http://127.0.0.1:" & port)
        Plugin.cmnModule.SetIniFile(ini, "web", "logid", "shop")
        Plugin.cmnModule.SetIniFile(ini, "web", "pass", "secret")
        Cls_takuhai.Cls_SetGsIni.SetGsini()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub

    Private Sub PutOrder(orderno As Integer)
        IO.File.WriteAllText(IO.Path.Combine(data, "getOrder.xml"),
            "<orders><order><orderno>" & orderno & "</orderno><orderdate>2024-05-01 10:20:30</orderdate><irainame>山田花子</irainame><iraipref>長野県</iraipref>" &
            "<todokename>山田太郎</todokename><todokepref>東京都</todokepref><siharaihoho>代金引換</siharaihoho><hasouhoho>宅配便</hasouhoho><goukeiamount>3200</goukeiamount>" &
            "<item><syocd>0000000101</syocd><syoname>りんご 5kg</syoname><suryo>2</suryo><tanka>1500</tanka></item>" &
            "<item><syocd>0000000102</syocd><syoname>ジュース</syoname><suryo>1</suryo><tanka>200</tanka></item></order></orders>")
    End Sub

    <Fact>
    Public Sub OpeningTheImportScreenFetchesWebOrdersOnce()
        Dim orderno = 900000 + New Random().Next(99999)
        PutOrder(orderno)
        For i = 1 To 2
            Using frm As New Cls_takuhai.Frm_web_torikomi
                frm.Show()
                Application.DoEvents()
                frm.Close()
            End Using
        Next
        Dim h = Db.Rows("SELECT irainame, todokepref, siharaihoho, torikomi_flg FROM t_weborder_h WHERE orderno = @p0", orderno)
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal("山田花子", h.Rows(0)("irainame"))
        Assert.Equal("東京都", h.Rows(0)("todokepref"))
        Assert.Equal("0", h.Rows(0)("torikomi_flg").ToString)
        Dim d = Db.Rows("SELECT row, syocd, suryo FROM t_weborder_d WHERE orderno = @p0 ORDER BY row", orderno)
        Assert.Equal(2, d.Rows.Count)
        Assert.Equal("0000000102", d.Rows(1)("syocd"))
    End Sub

    <Fact>
    Public Sub TheCustomerLookupSearchesWhatIsTypedWhenTheOrdersNameFindsNoOne()
        Dim cust = New Random().Next(800000, 899999)
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_tel, Customer_add1, non_search_flg, seikyu_flg, send_flg, receive_flg) VALUES ('001', @p0, N'検索' + CAST(@p0 AS nvarchar(10)), '0312345678', N'東京都', '0', '0', '1', '0')", cust)
        Dim listed As Integer = -1
        Using frm As New Cls_takuhai.FrmLookupCust With {.is_name = "該当なし", .is_tel = "0000000000"}
            Dialogs.OnNextDialog(Sub(f)
                                     Find(Of RadioButton)(f, "rb_name").Checked = True
                                     Find(Of TextBox)(f, "txb_data").Text = "検索" & cust
                                     Find(Of Button)(f, "cb_query").PerformClick()
                                     listed = Find(Of FarPoint.Win.Spread.FpSpread)(f, "fp_list").ActiveSheet.RowCount
                                     f.Close()
                                 End Sub)
            frm.ShowDialog()
        End Using
        ' One customer and the count row.
        Assert.Equal(2, listed)
    End Sub

    <Fact>
    Public Sub AWrongLoginFetchesNothing()
        Dim orderno = 900000 + New Random().Next(99999)
        PutOrder(orderno)
        Plugin.cmnModule.SetIniFile(ini, "web", "pass", "wrong")
        Assert.ThrowsAny(Of Net.WebException)(Sub() Call New Cls_takuhai.cls_takuhai().ImportOrder())
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_weborder_h WHERE orderno = @p0", orderno)))
    End Sub

    <Fact>
    Public Sub WebNamesMapToPremiumCodes()
        Dim name = "web払" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name, web_siharai) VALUES ('W' + RIGHT(@p0, 2), '001', 'テスト入金', @p0)", name)
        Dim m As New Cls_takuhai.Cls_Master
        Assert.True(m.SearchKeyNyukin(TakuhaiIni, name, "001"))
        Assert.Equal("W" & Right(name, 2), m.nyukin_cd)
        Assert.True(m.SearchKeyNyukin(TakuhaiIni, "存在しない支払", "001"))
        Assert.Equal("", m.nyukin_cd)
        Assert.False(m.SearchKeySyohin(TakuhaiIni, "0000999999", "001"))
    End Sub

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function RowOf(sheet As FarPoint.Win.Spread.SheetView, col As Integer, value As String) As Integer
        Return Enumerable.Range(0, sheet.RowCount).First(Function(r) CStr(sheet.Cells(r, col).Value) = value)
    End Function

    ''' <summary>Presses the button (or check box) of a grid cell as a user does: the cell made active, then Space.</summary>
    Private Shared Sub PressCell(grid As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        grid.ActiveSheet.SetActiveCell(row, col)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
    End Sub

    Private Shared Function Opened(Of T As {Form, New})() As T
        Dim frm As New T
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub APaymentMethodIsMappedToOneOfTheShopsPayments()
        IO.File.WriteAllText(IO.Path.Combine(data, "getPayment.xml"), "<payments><payment><name>代金引換</name></payment><payment><name>銀行振込</name></payment></payments>")
        Dim cd = "Y" & New Random().Next(10, 99)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES (@p0, '001', '振込テスト')", cd)
        Dialogs.CollectMessages()
        Using frm = Opened(Of Cls_takuhai.Frm_web_siharai)()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(frm, "fp_list")
            grid.ActiveSheet.SetActiveCell(RowOf(grid.ActiveSheet, 0, cd), 2)
            grid.EditMode = True
            DirectCast(grid.EditingControl, ComboBox).SelectedItem = "銀行振込"
            grid.EditMode = False
            Find(Of Button)(frm, "cb_update").PerformClick()
        End Using
        Assert.Equal("銀行振込", Db.Scalar("SELECT web_siharai FROM Nyukin WHERE nyukin_cd = @p0 AND company_cd = '001'", cd))
    End Sub

    <Fact>
    Public Sub TheSlipTypesAreOfferedTheShopsDeliveries()
        IO.File.WriteAllText(IO.Path.Combine(data, "getShipping.xml"), "<shippings><shipping><name>クール便</name></shipping><shipping><name>メール便</name></shipping></shippings>")
        Dim dentype = Db.Scalar("SELECT MIN(dentype) FROM DenType WHERE company_cd = '001'").ToString
        Dim messages = Dialogs.CollectMessages()
        Using frm As New Cls_takuhai.Frm_web_haiso
            frm.Show()
            Dim grid = Find(Of DataGridView)(frm, "grd_list")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("dentype").Value.ToString = dentype)
            Assert.Equal({"", "クール便", "メール便"}, DirectCast(grid.Columns("web_haiso"), DataGridViewComboBoxColumn).Items.Cast(Of String).Take(3))
            row.Cells("web_haiso").Value = "メール便"
            Find(Of Button)(frm, "cb_update").PerformClick()
        End Using
        Assert.Equal({"保存しました。"}, messages)
    End Sub

    <Fact>
    Public Sub AShippingTableIsEnteredAndUploadedWithItsPrefectureFees()
        If CInt(Db.Scalar("SELECT COUNT(*) FROM KEN_DATA WHERE ID = 13")) = 0 Then Db.Exec("INSERT INTO KEN_DATA (KEN_NAME, BUNRUI_NAME, ID, SORTNO_TAKUHAI) VALUES (N'東京都', N'関東', 13, 13)")
        Dim name = "送料" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dialogs.CollectMessages()
        Using frm = Opened(Of Cls_takuhai.Frm_web_soryo)()
            Dialogs.OnNextDialog(Sub(entry)
                                     Find(Of TextBox)(entry, "txt_name").Text = name
                                     Dim ken = Find(Of DataGridView)(entry, "grd_ken")
                                     ken.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ID").Value) = 13).Cells("web_soryo").Value = 800
                                     Find(Of Button)(entry, "cb_update").PerformClick()
                                 End Sub)
            Find(Of Button)(frm, "cb_new").PerformClick()
            Dim id = Db.Scalar("SELECT web_soryo_id FROM web_soryo_h WHERE web_soryo_name = @p0", name).ToString
            Assert.Equal(800D, CDec(Db.Scalar("SELECT web_soryo FROM web_soryo_d WHERE web_soryo_id = @p0 AND ken_id = 13", id)))
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(frm, "fp_list")
            PressCell(grid, RowOf(grid.ActiveSheet, 3, id), 1)
            Find(Of Button)(frm, "cb_update").PerformClick()
            Dim sent = IO.File.ReadAllText(IO.Path.Combine(data, "updSoryo", "update.xml"))
            Assert.Contains(name, sent)
            Assert.Contains("<pref_name>東京都</pref_name><value>800</value>", sent)
            Dim h = Db.Rows("SELECT public_flg, web_key, mod_flg FROM web_soryo_h WHERE web_soryo_id = @p0", id).Rows(0)
            Assert.Equal("1", h("public_flg").ToString)
            Assert.NotEqual("", h("web_key").ToString)
            Assert.Equal("0", h("mod_flg").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub AProductIsPublishedWithItsImageAndTheShopsPostIdKept()
        Dim cd = New Random().Next(100000, 999999).ToString
        Dim png As New IO.MemoryStream
        Using bmp As New Bitmap(8, 8)
            bmp.Save(png, Imaging.ImageFormat.Png)
        End Using
        Db.Exec("IF NOT EXISTS (SELECT * FROM web_soryo_h WHERE web_soryo_id = '050') INSERT INTO web_soryo_h (web_soryo_id, web_soryo_name, web_key, public_flg) VALUES ('050', N'全国一律', '7', '1')")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, company_cd, syohin_name, tanka, kiji, kiji_memo_html, gazou, web_soryo_id) VALUES (@p0, '001', N'ラ・フランス', 2500, N'完熟', N'<p>甘い</p>', @p1, '050')", cd, ElleLix.CompressWrapper.CompressBytes(png.ToArray, ElleLix.eCompressMethod.Gzip))
        Dialogs.CollectMessages()
        Using frm = Opened(Of Cls_takuhai.Frm_syohin_upload)()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(frm, "fp_list")
            PressCell(grid, RowOf(grid.ActiveSheet, 1, cd), 0)
            Find(Of Button)(frm, "cb_update").PerformClick()
        End Using
        Dim code = cd.PadLeft(10, "0"c)
        Dim sent = IO.File.ReadAllText(IO.Path.Combine(data, "updSyohin", "syohin.xml"))
        Assert.Contains("<id>" & code & "</id>", sent)
        Assert.Contains("ラ・フランス", sent)
        Assert.Contains("<soryo>7</soryo>", sent)
        Assert.True(IO.File.Exists(IO.Path.Combine(data, "updSyohin", "images", code & ".JPG")))
        Dim r = Db.Rows("SELECT public_flg, postid FROM m_syohin WHERE syohin_cd = @p0 AND company_cd = '001'", cd).Rows(0)
        Assert.Equal("1", r("public_flg").ToString)
        Assert.False(IsDBNull(r("postid")))
    End Sub

    <Fact>
    Public Sub ADiaryEntryWithAPictureIsSavedAndFoundBySearch()
        ' premium2010 (Frm_Mdi) keeps the diary in its own database: portal.ini webtakuhai=1.
        Plugin.cmnModule.SetIniFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "portal.ini"), "portal", "webtakuhai", "1")
        ElleLix.Cls_SetGsIni.SetGsini()
        Dim day = New Date(2030, 1, 1).AddDays(New Random().Next(3000))
        Dim title = "収穫" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim picture = IO.Path.Combine(IO.Path.GetTempPath(), title & ".png")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dialogs.CollectMessages()
        Using frm As New ElleLix.frm_nissi_kobetu With {.query_date = day}
            frm.Show()
            Dialogs.AnswerFileDialog(picture)
            Find(Of Button)(frm, "cb_ref").PerformClick()
            Find(Of ComboBox)(frm, "cmb_tenki").Text = "晴れ"
            Find(Of TextBox)(frm, "txt_kiji").Text = title
            Find(Of Button)(frm, "cb_save").PerformClick()
        End Using
        Dim row = Db.Rows("SELECT Tenki, gazou FROM Nisshi WHERE Kiji = @p0", title).Rows
        Assert.Equal(1, row.Count)
        Assert.Equal("晴れ", row(0)("Tenki"))
        Assert.False(IsDBNull(row(0)("gazou")))

        Using frm As New ElleLix.frm_nissi_kobetu With {.query_date = Date.Today}
            frm.Show()
            Dialogs.OnNextDialog(Sub(search)
                                     Find(Of DateTimePicker)(search, "dt_s").Value = day.AddDays(-1)
                                     Find(Of DateTimePicker)(search, "dt_e").Value = day.AddDays(1)
                                     Find(Of TextBox)(search, "txt_search").Text = title
                                     Find(Of Button)(search, "cb_search").PerformClick()
                                     Dim list = Find(Of DataGridView)(search, "dg_result")
                                     list.Rows(0).Selected = True
                                     Find(Of Button)(search, "cb_select").PerformClick()
                                 End Sub)
            Find(Of Button)(frm, "Button2").PerformClick()
            Assert.Equal(day, Find(Of DateTimePicker)(frm, "dtp_mydate").Value.Date)
            Assert.Equal(title, Find(Of TextBox)(frm, "txt_kiji").Text)
            Assert.NotNull(Find(Of PictureBox)(frm, "gazou").ImageLocation)
        End Using
    End Sub

    <Fact>
    Public Sub ADiaryPictureTurnedAQuarterIsNotMirrored()
        Plugin.cmnModule.SetIniFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "portal.ini"), "portal", "webtakuhai", "1")
        ElleLix.Cls_SetGsIni.SetGsini()
        Dim picture = IO.Path.Combine(IO.Path.GetTempPath(), "turn" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".png")
        Using bmp As New Bitmap(40, 30)
            bmp.SetPixel(0, 0, Color.Red)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dialogs.CollectMessages()
        Using frm As New ElleLix.frm_nissi_kobetu With {.query_date = New Date(2030, 1, 1).AddDays(New Random().Next(3000))}
            frm.Show()
            Dialogs.AnswerFileDialog(picture)
            Find(Of Button)(frm, "cb_ref").PerformClick()
            DirectCast(frm.GetType().GetProperty("cms_90", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm), ToolStripMenuItem).PerformClick()
            Dim shown = DirectCast(Find(Of PictureBox)(frm, "gazou").Image, Bitmap)
            ' Turned clockwise, the top left corner goes to the top right.
            Assert.Equal(Color.Red.ToArgb(), shown.GetPixel(shown.Width - 1, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ADiaryEntryLeavesAnotherCompanysEntryOfTheSameDayAlone()
        Plugin.cmnModule.SetIniFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "portal.ini"), "portal", "webtakuhai", "1")
        ElleLix.Cls_SetGsIni.SetGsini()
        Dim day = New Date(2030, 1, 1).AddDays(New Random().Next(3000))
        Dim title = "他社" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Db.Exec("INSERT INTO Nisshi (Mydate, Tenki, Kiji, Kiji_Memo, company_cd, post_type) VALUES (@p0, N'雨', @p1, N'本文', '002', '0')", day, title)
        Dialogs.CollectMessages()
        Using frm As New ElleLix.frm_nissi_kobetu With {.query_date = day}
            frm.Show()
            Assert.Equal("", Find(Of TextBox)(frm, "txt_kiji").Text)
            Find(Of TextBox)(frm, "txt_kiji").Text = "自社" & title
            Find(Of Button)(frm, "cb_save").PerformClick()
        End Using
        Assert.Equal("002", Db.Scalar("SELECT company_cd FROM Nisshi WHERE Kiji = @p0", title))
        Assert.Equal("001", Db.Scalar("SELECT company_cd FROM Nisshi WHERE Kiji = @p0", "自社" & title))
    End Sub

    <Fact>
    Public Sub AStoredPostKeepsItsWeatherWhenItIsSavedAgain()
        Plugin.cmnModule.SetIniFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "portal.ini"), "portal", "webtakuhai", "1")
        ElleLix.Cls_SetGsIni.SetGsini()
        Dim title = "天気" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim id As Long?
        Dialogs.CollectMessages()
        Using frm As New ElleLix.frm_entry_post
            frm.Show()
            Find(Of ComboBox)(frm, "cmb_tenki").Text = "曇り"
            Find(Of TextBox)(frm, "txt_kiji").Text = title
            Find(Of Button)(frm, "cb_save").PerformClick()
            id = frm.il_id
        End Using
        Using frm As New ElleLix.frm_entry_post With {.il_id = id}
            frm.Show()
            Find(Of Button)(frm, "cb_save").PerformClick()
        End Using
        Assert.Equal("曇り", Db.Scalar("SELECT Tenki FROM Nisshi WHERE Kiji = @p0", title))
    End Sub

    <Fact>
    Public Sub AShippingTableAProductUsesIsNotDeletedFromTheShop()
        Db.Exec("IF NOT EXISTS (SELECT * FROM web_soryo_h WHERE web_soryo_id = '051') INSERT INTO web_soryo_h (web_soryo_id, web_soryo_name, web_key, public_flg) VALUES ('051', N'北海道別', '8', '1')")
        Db.Exec("INSERT INTO m_syohin (syohin_cd, company_cd, syohin_name, web_soryo_id) VALUES (@p0, '001', N'メロン', '051')", New Random().Next(100000, 999999).ToString)
        Dim messages = Dialogs.CollectMessages()
        Using frm = Opened(Of Cls_takuhai.Frm_web_soryo)()
            Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(frm, "fp_list")
            grid.ActiveSheet.SetActiveCell(RowOf(grid.ActiveSheet, 3, "051"), 2)
            Find(Of Button)(frm, "cb_delete").PerformClick()
        End Using
        Assert.Contains(messages, Function(m) m.StartsWith("商品公開で使用されているため、削除できません。"))
        Assert.Equal("8", Db.Scalar("SELECT web_key FROM web_soryo_h WHERE web_soryo_id = '051'").ToString)
        Assert.False(IO.Directory.Exists(IO.Path.Combine(data, "updSoryo")))
    End Sub

End Class
