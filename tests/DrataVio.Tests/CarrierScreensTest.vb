Imports Xunit

''' <summary>The carrier screens of 037's 個別設定 tab, and the Yu-Packet seals printed from the preview.</summary>
Public Class CarrierScreensTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Open(form As Form, company As String) As Form
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = company
        DirectCast(form, cls.If_plugin).SetValue(g)
        form.Show()
        Return form
    End Function

    Private Shared Sub NewCompany(company As String, Optional columns As String = "", Optional values As String = "")
        Db.Exec("DELETE FROM m_company WHERE company_cd = @p0", company)
        Db.Exec("INSERT INTO m_company (company_cd, company_name, hasusyori_kbn, tax_rates" & columns & ") VALUES (@p0, N'CARRIER FARM', '0', 0.1" & values & ")", company)
    End Sub

    Private answering As Timer

    ''' <summary>Message boxes from now on (until the test stops it): texts kept, those holding the question answered Yes, the others closed.</summary>
    Private Function AnswerYes(question As String) As List(Of String)
        ' Dialogs' own collector would close the question first: a new one is started and stopped at once.
        Dialogs.CollectMessages()
        GetType(Dialogs).GetField("messageTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing).Stop()
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        answering = t
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                   Dim text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
                                   seen.Add(text)
                                   Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)
                                   If text.Contains(question) AndAlso yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Return seen
    End Function

    <Fact>
    Public Sub YamatoMembersLoginIsCheckedByTheCarrierService()
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim data = IO.Path.Combine(IO.Path.GetTempPath(), "yamato" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(data)
        IO.File.WriteAllText(IO.Path.Combine(data, "members.txt"), "012345678901" & vbTab & "01" & vbTab & "kuroneko" & vbLf)
        Dim server = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --data ""{2}""", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yamato", "yamato.dll"), port, data)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            server.StandardOutput.ReadLine()
            Dim settings = DirectCast(Reflection.Assembly.Load("DrataVio").GetType("DrataVio.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
            settings("DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService") = "http://127.0.0.1:" & port & "/consistent2/cts"
            NewCompany("B2M", ", b2members_id, b2members_eda, b2members_pass", ", '012345678901', '01', 'kuroneko'")
            Dim messages = Dialogs.CollectMessages()

            Using form = Open(New DrataVio.Frm_b2members, "B2M")
                Find(Of Button)(form, "Button1").PerformClick()
                Assert.Equal({"ログインに成功しました"}, messages.ToArray())

                Find(Of TextBox)(form, "txt_pass").Text = "wrong"
                Find(Of Button)(form, "Button1").PerformClick()
                Find(Of TextBox)(form, "txt_pass").Text = "kuroneko"
            End Using
            Assert.Equal(2, messages.Count)
            Assert.StartsWith("お客様コードまたはパスワードの入力に誤りがあります。", messages(1))
        Finally
            server.Kill()
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    <Fact>
    Public Sub JapanPostSortingFileIsLoadedAndTheCodeFoundByZip()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ypri-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        ' 40 characters a line: record kind in 0-1, zip in 2-8, sorting code in 15-20.
        ' The screen joins the folder and the name with a backslash, as Windows does.
        IO.File.WriteAllLines(folder & "\ZIPSIWAKE.TXT", {"019200001      123456".PadRight(40), "019300001      654321".PadRight(40)}, System.Text.Encoding.GetEncoding(932))
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form As New DrataVio.Frm_import_siwake_ypri
                form.Show()
                Find(Of TextBox)(form, "txt_zip").Text = folder
                Find(Of Button)(form, "cb_exec").PerformClick()
            End Using

            Assert.True(messages.Count = 0, String.Join(" / ", messages))
            Using siwake As New DrataVio.Cls_siwake
                Assert.True(siwake.SearchKey("9300001", "160"))
                Assert.Equal("654321", siwake.siwake_cd)
                ' Yamato slip types read the other table.
                Assert.False(siwake.SearchKey("9300001", "143"))
            End Using
        Finally
            Db.Exec("DELETE FROM Shiwake_ypri")
        End Try
    End Sub

    <Fact>
    Public Sub AJapanPostSortingFileWithAShortLineLeavesTheLoadedMasterInPlace()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ypri-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim messages = Dialogs.CollectMessages()
        Try
            For Each lines In {({"019200001      123456".PadRight(40)}), ({"019200001      123456"})}
                IO.File.WriteAllLines(folder & "\ZIPSIWAKE.TXT", lines, System.Text.Encoding.GetEncoding(932))
                Using form As New DrataVio.Frm_import_siwake_ypri
                    form.Show()
                    Find(Of TextBox)(form, "txt_zip").Text = folder
                    Find(Of Button)(form, "cb_exec").PerformClick()
                End Using
            Next

            Assert.Contains(messages, Function(m) m.StartsWith("ファイルの長さが違います。"))
            Using siwake As New DrataVio.Cls_siwake
                Assert.True(siwake.SearchKey("9200001", "160"))
            End Using
        Finally
            Db.Exec("DELETE FROM Shiwake_ypri")
        End Try
    End Sub

    <Fact>
    Public Sub JapanPostSettingsAreSavedWithTheReceivingOffice()
        Dim fix = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fixyprint.xml")
        NewCompany("YK1")
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form = Open(New DrataVio.Frm_yprikihon, "YK1")
                Find(Of TextBox)(form, "txt_l1").Text = "YK-TORI-1"
                Find(Of TextBox)(form, "txt_kok1").Text = " 1234567890 "
                Find(Of TextBox)(form, "txt_uketuke").Text = "Chiyoda"
                Find(Of Button)(form, "cb_update").PerformClick()
            End Using

            Assert.True(messages.Count = 0, String.Join(" / ", messages))
            Dim row = Db.Rows("SELECT ypri_tori1, kok1, bank_yutyo_kbn FROM m_company WHERE company_cd = 'YK1'").Rows(0)
            Assert.Equal("YK-TORI-1", row("ypri_tori1"))
            Assert.Equal("1234567890", row("kok1"))
            Assert.Equal("0", row("bank_yutyo_kbn"))
            ' The live overlay file was made from the shipped template with the office's text.
            Assert.Contains("受付局：Chiyoda", IO.File.ReadAllText(fix))

            Using form = Open(New DrataVio.Frm_yprikihon, "YK1")
                Assert.Equal("Chiyoda", Find(Of TextBox)(form, "txt_uketuke").Text)
                Assert.Equal("YK-TORI-1", Find(Of TextBox)(form, "txt_l1").Text)
            End Using
        Finally
            IO.File.Delete(fix)
        End Try
    End Sub

    <Fact>
    Public Sub OwnTrackingNumberRangeIsSetOnTheScreenWithItsCheckDigits()
        Db.Exec("DELETE FROM m_ctrl_toiawase WHERE company_cd = 'CT1'")
        Db.Exec("INSERT INTO m_ctrl_toiawase (company_cd, gyosya_cd, syubetu) VALUES ('CT1', 1, '1')")
        Dim messages = AnswerYes("割当数と開始番号は一度入力すると修正できません。")
        Try
            Using form = Open(New DrataVio.Frm_ctrl_toiawase, "CT1")
                Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
                Dim sheet = grid.ActiveSheet
                Assert.Equal(1, sheet.RowCount)
                ' Three numbers from 1000000000-1, and a backup range of two from 2000000000-1.
                For Each cell In {New With {.Col = 1, .Text = "3"}, New With {.Col = 2, .Text = "10000000001"}, New With {.Col = 10, .Text = "2"}, New With {.Col = 11, .Text = "20000000001"}}
                    sheet.SetActiveCell(0, cell.Col)
                    grid.EditMode = True
                    grid.EditingControl.Text = cell.Text
                    grid.EditMode = False
                Next
                Find(Of Button)(form, "cb_update").PerformClick()
            End Using

            ' 10000000001 mod 7 = 5, its third number 10000000003 mod 7 = 0; 20000000001 mod 7 = 2, 20000000002 mod 7 = 3.
            Dim row = Db.Rows("SELECT toiawase_s, toiawase_e, toiawase, wariatesu, toiawase_s1, toiawase_e1, wariatesu1 FROM m_ctrl_toiawase WHERE company_cd = 'CT1'").Rows(0)
            Assert.Equal({"100000000015", "100000000030", "100000000015", "3", "200000000012", "200000000023", "2"},
                         {row("toiawase_s"), row("toiawase_e"), row("toiawase"), CDec(row("wariatesu")).ToString(), row("toiawase_s1"), row("toiawase_e1"), CDec(row("wariatesu1")).ToString()})
            Assert.Contains(messages, Function(m) m.StartsWith("割当数と開始番号は"))
        Finally
            answering.Stop()
            Db.Exec("DELETE FROM m_ctrl_toiawase WHERE company_cd = 'CT1'")
        End Try
    End Sub

    <Fact>
    Public Sub OwnTrackingNumbersMayBeTypedWithHyphens()
        Db.Exec("DELETE FROM m_ctrl_toiawase WHERE company_cd = 'CT2'")
        Db.Exec("INSERT INTO m_ctrl_toiawase (company_cd, gyosya_cd, syubetu) VALUES ('CT2', 1, '1')")
        Dim messages = AnswerYes("割当数と開始番号は一度入力すると修正できません。")
        Try
            Using form = Open(New DrataVio.Frm_ctrl_toiawase, "CT2")
                Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list")
                ' The start numbers as printed on the carrier's sheet, which the screen's check accepts.
                For Each cell In {New With {.Col = 1, .Text = "3"}, New With {.Col = 2, .Text = "1000-0000-001"}, New With {.Col = 10, .Text = "2"}, New With {.Col = 11, .Text = "2000-0000-001"}}
                    grid.ActiveSheet.SetActiveCell(0, cell.Col)
                    grid.EditMode = True
                    grid.EditingControl.Text = cell.Text
                    grid.EditMode = False
                Next
                Find(Of Button)(form, "cb_update").PerformClick()
            End Using

            Dim row = Db.Rows("SELECT toiawase_s, toiawase_e, toiawase_s1, toiawase_e1 FROM m_ctrl_toiawase WHERE company_cd = 'CT2'").Rows(0)
            Assert.Equal({"100000000015", "100000000030", "200000000012", "200000000023"}, {row("toiawase_s"), row("toiawase_e"), row("toiawase_s1"), row("toiawase_e1")})
        Finally
            answering.Stop()
            Db.Exec("DELETE FROM m_ctrl_toiawase WHERE company_cd = 'CT2'")
        End Try
    End Sub

    <Fact>
    Public Sub YuPacketSealsArePrintedFromThePreviewAfterTheStartPosition()
        Db.Exec("DELETE FROM KronekoB2")
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status"}
            Db.Exec("DELETE FROM " & table & " WHERE company_cd = '001' AND Denno = 9164")
        Next
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '001' AND dentype = '164'")
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, left_margin, top_margin, default_printer, prtname) VALUES (SYSTEM_USER, '001', '164', N'ゆうパケット', '1', 0, 0, 'PDF', 'A4')")
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel) VALUES ('001', 9164, '2024-05-01', 1, N'IRAI HANAKO', '1000001', N'Tokyo Chiyoda 1-1', '03-1111-2222')")
        Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, dentype, Customer_id, Customer_name, Customer_zip, Customer_add1, Customer_tel, syohin_name1, Syohin_su1) VALUES ('001', 9164, '2024-05-01', 1, 164, 2, N'PACKET TARO', '5300001', N'Osaka Kita 2-2', '06-3333-4444', N'APPLE', 1)")
        Db.Exec("INSERT INTO KronekoB2 (company_cd, Denno, den_toroku_dt, row_no, dentype, Den_toiawase, ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, irai_print_kbn, ukedt_print_kbn, ukeno_print_kbn, custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn) " &
                "VALUES ('001', 9164, '2024-05-01', 1, '164', '456789012345', '2024', '05', '01', 1, 1, '1', '1', '1', '1', '1', '1', '1', '1', '1')")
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
                               ' The start-position dialog comes first: the third seal of the sheet.
                               Dialogs.OnNextDialog(Sub(margin)
                                                        Find(Of TextBox)(margin, "txt_no").Text = "3"
                                                        Find(Of Button)(margin, "cb_ok").PerformClick()
                                                    End Sub)
                               Find(Of Button)(pre, "cb_print").PerformClick()
                           End Sub
        t.Start()

        ' Slip type 164 always goes through the preview, also when printing directly.
        Using start As New DrataVio.StartModule
            start.start("164", New cls.Cls_GlovalValiable With {.gs_company = "001"})
        End Using

        Assert.True(messages.Count = 0, String.Join(" / ", messages))
        ' The zip box by box, the address and the name (the tracking number is only in the barcode).
        Assert.NotNull(Printed.PdfWith(started, "5 3 0 0 0 0 1" & vbLf & "Osaka Kita 2-2" & vbLf & "PACKET TARO"))
        Assert.Equal("456789012345", Db.Scalar("SELECT Den_toiawase FROM Print_status WHERE company_cd = '001' AND Denno = 9164"))
    End Sub

End Class
