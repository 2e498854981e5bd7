Imports Xunit

''' <summary>CTIClient.exe: an incoming call from the phone system, the contact records and their attachments.</summary>
Public Class CtiClientTest

    Private Shared Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function WaitFor(Of T As Form)() As T
        Dim limit = DateTime.Now.AddSeconds(10)
        While DateTime.Now < limit
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
            If f IsNot Nothing Then Return f
            Threading.Thread.Sleep(50)
        End While
        Return Nothing
    End Function

    Private Shared Function Gloval() As cls.Cls_GlovalValiable
        Return New cls.Cls_GlovalValiable With {.gs_company = "001"}
    End Function

    <Fact>
    Public Sub AnIncomingCallIsLoggedAndOpensTheCallersRecord()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_tel, non_search_flg, send_flg) VALUES (9912301, '001', N'着信太郎', N'ﾁｬｸｼﾝﾀﾛｳ', '03-7777-1234', '0', '1')")
        Db.Exec("IF NOT EXISTS (SELECT * FROM User_DenType WHERE company_cd = '001' AND username = SYSTEM_USER AND syoki_flg = '1') INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, syoki_flg) VALUES (SYSTEM_USER, '001', 96, N'着信', '1', '1')")
        Dim port = ""
        cmn.cmnModule.GetIniFile("CTI", "port", port)
        cmn.cmnModule.SetIniFile("CTI", "CTI", "1")
        cmn.cmnModule.SetIniFile("CTI", "port", "0")
        Dim messages = Dialogs.CollectMessages()

        Try
            Using form As New Frm_rireki
                form.Show()
                CtiMain.Rireki = form
                CtiMain.Start(form)
                Using phone As New Net.Sockets.TcpClient("127.0.0.1", CtiMain.CtiClient.Port)
                    Dim w As New IO.StreamWriter(phone.GetStream())
                    w.WriteLine("0377771234")
                    w.Flush()
                    Dim cti = WaitFor(Of Frm_Cti)()
                    Assert.NotNull(cti)
                    Assert.Equal("着信太郎", Find(Of Control)(cti, "txt_customer_name").Text)
                    cti.Close()
                End Using
                CtiMain.CtiClient.Close()

                Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM TelRireki WHERE num = '0377771234'")))
                Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "FpSpread1").ActiveSheet
                Assert.Equal("0377771234", CStr(sheet.Cells(0, 1).Value))
                Assert.Equal("着信太郎", CStr(sheet.Cells(0, 2).Value))
            End Using
        Finally
            cmn.cmnModule.SetIniFile("CTI", "CTI", "0")
            cmn.cmnModule.SetIniFile("CTI", "port", port)
            Db.Exec("DELETE FROM User_DenType WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '96' AND denname = N'着信'")
        End Try
    End Sub

    <Fact>
    Public Sub AContactRecordIsSavedAndFound()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_tel, non_search_flg, send_flg) VALUES (9912302, '001', N'対応花子', N'ﾀｲｵｳﾊﾅｺ', '03-7777-5678', '0', '1')")
        Dim messages = Dialogs.CollectMessages()

        Using detail As New frm_taiou_detail(Gloval())
            detail.is_custid = "9912302"
            detail.Show()
            Find(Of Control)(detail, "txt_dt").Text = DateTime.Today.ToString("yyyy/MM/dd")
            Find(Of Control)(detail, "rtxt_taiou").Text = "配達日の問い合わせ"
            Find(Of Button)(detail, "cb_update").PerformClick()
        End Using
        Assert.Equal("配達日の問い合わせ", Db.Scalar("SELECT taiou_naiyo FROM t_taiou_naiyo WHERE Customer_id = 9912302 AND company_cd = '001'"))

        Using search As New Frm_taiou_search(Gloval())
            search.Show()
            Find(Of Control)(search, "txt_dts").Text = DateTime.Today.ToString("yyyy/MM/dd")
            Find(Of Control)(search, "txt_dte").Text = DateTime.Today.ToString("yyyy/MM/dd")
            Find(Of Button)(search, "cb_search").PerformClick()
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(search, "fp_list").ActiveSheet
            Dim found = False
            For r = 0 To sheet.RowCount - 1
                For c = 0 To sheet.ColumnCount - 1
                    If CStr(sheet.Cells(r, c).Value) = "配達日の問い合わせ" Then found = True
                Next
            Next
            Assert.True(found, String.Join(" / ", messages))
        End Using
    End Sub

    <Fact>
    Public Sub AnEditWhoseSaveFailsOnClosingKeepsTheRecordOpen()
        Dim messages = Dialogs.CollectMessages(answerYes:=True)

        Using detail As New frm_taiou_detail(Gloval())
            detail.is_custid = "9912304"
            detail.Show()
            Find(Of Control)(detail, "txt_dt").Text = ""
            Find(Of Control)(detail, "rtxt_taiou").Text = "折り返し連絡"
            detail.Close()
            Assert.Contains("対応日を入力して下さい。", messages)
            Assert.False(detail.IsDisposed)
            Assert.Equal("折り返し連絡", Find(Of Control)(detail, "rtxt_taiou").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ANewCallersCityWithOneTownFillsTheTownAndItsPostalCode()
        GallaNo.DBEZip.ZipDB.DicFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tel辞書", "市外市内局番・郵便番号辞書")
        Dim messages = Dialogs.CollectMessages()
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Using cti As New Frm_Cti With {.is_num = "06-4444-0001"}
            cti.SetValue(Gloval())
            cti.Show()
            Dim uct = Find(Of Control)(cti, "Uct_cust_main1")
            ' The address boxes' own handlers, as focusing them or pressing F4 in them runs them.
            Dim handle = Sub(handler As String, e As EventArgs) uct.GetType().GetMethod(handler, flags).Invoke(uct, {uct.Controls.Find(handler.Substring(0, handler.LastIndexOf("_"c)), True)(0), e})
            handle("txt_Customer_add1_GotFocus", EventArgs.Empty)
            Assert.Equal("大阪府", Find(Of Control)(cti, "txt_Customer_add1").Text)
            handle("txt_Customer_add2_GotFocus", EventArgs.Empty)
            DirectCast(uct.GetType().GetProperty("cm_city", flags).GetValue(uct), ContextMenuStrip).Items(0).PerformClick()
            Assert.Equal("大阪市中央区", Find(Of Control)(cti, "txt_Customer_add2").Text)
            ' 大阪市中央区 has the one town 北浜 (541-0041).
            handle("txt_Customer_add3_KeyDown", New KeyEventArgs(Keys.F4))
            Assert.Equal("北浜", Find(Of Control)(cti, "txt_Customer_add3").Text)
            Assert.Equal("5410041", Find(Of Control)(cti, "txt_Customer_zip").Text.Replace("-", ""))
        End Using
    End Sub

    <Fact>
    Public Sub AnAttachedFileIsStoredAndReadBack()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "添付テスト.txt")
        IO.File.WriteAllText(file, "attached contents")
        Dim messages = Dialogs.CollectMessages()

        Using form As New Frm_imageUpload
            form.SetValue(Gloval())
            form.is_cust = "9912303"
            form.is_seq = "1"
            form.Show()
            Dialogs.AnswerFileDialog(file)
            Find(Of Button)(form, "pbInsert").PerformClick()
            Assert.Equal("添付テスト.txt", Db.Scalar("SELECT File_Names FROM cust_document WHERE Customer_id = 9912303 AND company_cd = '001'"))

            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            sheet.AddSelection(0, 0, 1, 1)
            Find(Of Button)(form, "pbRetrieve").PerformClick()
        End Using
        Dim copy = IO.Path.Combine(My.Application.Info.DirectoryPath, "temp", "添付テスト.txt")
        Assert.Equal("attached contents", IO.File.ReadAllText(copy))
    End Sub

    <Fact>
    Public Sub ADragSelectedRangeIsOpenedAndDeletedRowByRow()
        For Each name In {"一.txt", "二.txt", "三.txt"}
            Db.Exec("INSERT INTO cust_document (Customer_id, seq_no, Company_cd, File_Names, Documentbinary) VALUES (9912305, 1, '001', @p0, 0x41)", name)
        Next
        Dim messages = Dialogs.CollectMessages(answerYes:=True)

        Using form As New Frm_imageUpload
            form.SetValue(Gloval())
            form.is_cust = "9912305"
            form.is_seq = "1"
            form.Show()
            Find(Of FarPoint.Win.Spread.FpSpread)(form, "fp_list").ActiveSheet.AddSelection(0, -1, 2, -1)
            Find(Of Button)(form, "pbRetrieve").PerformClick()
            Assert.True(IO.File.Exists(IO.Path.Combine(My.Application.Info.DirectoryPath, "temp", "二.txt")))
            Find(Of Button)(form, "cb_rowdel").PerformClick()
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM cust_document WHERE Customer_id = 9912305 AND company_cd = '001'")))
        Assert.Equal("三.txt", Db.Scalar("SELECT File_Names FROM cust_document WHERE Customer_id = 9912305 AND company_cd = '001'"))
    End Sub

End Class
