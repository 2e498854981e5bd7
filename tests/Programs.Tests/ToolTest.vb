Imports Xunit

''' <summary>tool.dll's screens as 037's menu opens them: 郵便番号更新 and 受付番号リセット.</summary>
Public Class ToolTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Company(code As String) As cls.Cls_GlovalValiable
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = code
        Return g
    End Function

    <Fact>
    Public Sub ImportZipLoadsKenAllCsvIntoZip()
        Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), "KEN_ALL_test.CSV")
        IO.File.WriteAllLines(csv, {
            "01101,""060  "",""0600000"",""ﾎｯｶｲﾄﾞｳ"",""ｻｯﾎﾟﾛｼﾁｭｳｵｳｸ"",""ｲｶﾆｹｲｻｲｶﾞﾅｲﾊﾞｱｲ"",""北海道"",""札幌市中央区"",""以下に掲載がない場合"",0,0,0,0,0,0",
            "13101,""100  "",""1000001"",""ﾄｳｷｮｳﾄ"",""ﾁﾖﾀﾞｸ"",""ﾁﾖﾀﾞ"",""東京都"",""千代田区"",""千代田"",0,0,0,0,0,0"},
            Text.Encoding.GetEncoding(932))
        Dim messages = Dialogs.CollectMessages()

        Using form As New tool.frm_import_zip
            form.Show()
            Find(Of TextBox)(form, "txt_filename").Text = csv
            Find(Of Button)(form, "cb_exec").PerformClick()
        End Using

        Dim rows = Db.Rows("SELECT zip, ken, city, town, address1 FROM zip ORDER BY zip")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("0600000", rows.Rows(0)("zip"))
        Assert.Equal("", rows.Rows(0)("town"))
        Assert.Equal("東京都", rows.Rows(1)("ken"))
        Assert.Equal("東京都千代田区千代田", rows.Rows(1)("address1"))
    End Sub

    <Fact>
    Public Sub ImportZipRefusesAMissingFileAndKeepsTheTable()
        Db.Exec("INSERT INTO zip (zip, ken, city, town) VALUES ('9999999', N'沖縄県', N'那覇市', N'残る')")
        Dim messages = Dialogs.CollectMessages()

        Using form As New tool.frm_import_zip
            form.Show()
            Find(Of TextBox)(form, "txt_filename").Text = "/no/such/KEN_ALL.CSV"
            Find(Of Button)(form, "cb_exec").PerformClick()
        End Using

        Assert.Contains("指定された郵便番号データ(KEN_ALL.CSV)のファイルは見つかりません。", messages)
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM zip WHERE zip = '9999999'")))
    End Sub

    <Fact>
    Public Sub AllCitiesWithNoPrefectureChosenLeavesNoTownOfTheOldCityToPick()
        GallaNo.DBEZip.ZipDB.DicFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tel辞書", "市外市内局番・郵便番号辞書")
        Dim messages = Dialogs.CollectMessages()

        Using form As New tool.Frm_sigai_sinai With {.m_TelNo = "03-3211-1111"}
            form.Show()
            Find(Of ListBox)(form, "_List1").SelectedIndex = 0
            Find(Of ListBox)(form, "_List2").SelectedIndex = 0
            Dim towns = Find(Of ListBox)(form, "_List3")
            Assert.True(towns.Items.Count > 0)
            ' 県の全て lists every prefecture with none chosen; 市区の全て then empties the city list.
            Find(Of Button)(form, "_cmd_All").PerformClick()
            Find(Of Button)(form, "_cmd_All1").PerformClick()
            For i = 0 To towns.Items.Count - 1
                towns.SelectedIndex = i
            Next
            Assert.Equal(0, towns.Items.Count)
            Assert.Equal("", Find(Of Label)(form, "lblzip").Text)
        End Using
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub DennoResetStoresTheNewNumberLessOne()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('721', N'受付番号')")
        Dim messages = Dialogs.CollectMessages()

        Using form As New tool.Frm_denno_reset
            DirectCast(form, cls.If_plugin).SetValue(Company("721"))
            form.Show()
            Find(Of Control)(form, "txt_no").Text = "500"
            Find(Of Button)(form, "cb_ok").PerformClick()
        End Using

        Assert.Contains("受付番号を更新しました。", messages)
        Assert.Equal(499, CInt(Db.Scalar("SELECT ctrl_number FROM m_ctrl WHERE ctrl_id = 'ty' AND ctrl_kbn = 'ty' AND company_cd = '721'")))
    End Sub

    <Fact>
    Public Sub DennoResetRefusesZero()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('722', N'受付番号ゼロ')")
        Db.Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_kbn, ctrl_number, company_cd) VALUES ('ty', 'ty', 41, '722')")
        Dim messages = Dialogs.CollectMessages()

        Using form As New tool.Frm_denno_reset
            DirectCast(form, cls.If_plugin).SetValue(Company("722"))
            form.Show()
            Find(Of Control)(form, "txt_no").Text = "0"
            Find(Of Button)(form, "cb_ok").PerformClick()
        End Using

        Assert.Contains("受付番号は1以上を入力して下さい。", messages)
        Assert.Equal(41, CInt(Db.Scalar("SELECT ctrl_number FROM m_ctrl WHERE ctrl_id = 'ty' AND ctrl_kbn = 'ty' AND company_cd = '722'")))
    End Sub

End Class
