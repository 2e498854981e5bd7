Imports Xunit

''' <summary>KanrisyaCopy.exe, DentypeChange.exe, ExecSql.exe and Repaire.exe, each through its own window and button.</summary>
Public Class CopyToolsTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub KanrisyaCopyCopiesTheChosenMastersToTheOtherCompany()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('701', N'コピー元'), ('702', N'コピー先')")
        Db.Exec("INSERT INTO m_cust_bunrui (company_cd, cust_bunrui, toroku_dt, koshin_dt) VALUES ('701', N'常連', GETDATE(), GETDATE())")
        Db.Exec("INSERT INTO m_priority (company_cd, priority_cd, priority_name, toroku_dt, koshin_dt) VALUES ('701', '1', N'重要', GETDATE(), GETDATE())")
        ProgramSettings.PointAtTestDatabase("KanrisyaCopy")
        Dim messages = Dialogs.CollectMessages()

        Using form As New KanrisyaCopy.Form1
            form.Show()
            Dim moto = Find(Of ComboBox)(form, "cmb_moto"), saki = Find(Of ComboBox)(form, "cmb_saki")
            moto.SelectedItem = "コピー元"
            saki.SelectedItem = "コピー先"
            For Each name In {"chk_nyukin", "chk_syo_bun", "chk_priority", "chk_cust_bun", "chk_tekiyo", "chk_ken_soryo", "chk_syohin", "chk_cust"}
                Find(Of CheckBox)(form, name).Checked = (name = "chk_cust_bun")
            Next
            Find(Of Button)(form, "Button1").PerformClick()
        End Using

        Assert.Contains("完了しました。", messages)
        Assert.Equal("常連", Db.Scalar("SELECT cust_bunrui FROM m_cust_bunrui WHERE company_cd = '702'"))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM m_priority WHERE company_cd = '702'")))
    End Sub

    <Fact>
    Public Sub DentypeChangeMovesEveryOrderLineOfTheCompanyToTheOtherSlipType()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('711', N'伝票変更')")
        Db.Exec("INSERT INTO DenType (company_cd, dentype, denname, hyoji_flg) VALUES ('711', '91', N'旧伝票', '1'), ('711', '92', N'新伝票', '1')")
        Db.Exec("INSERT INTO buy_detail (Denno, den_toroku_dt, row_no, company_cd, dentype) VALUES (1, GETDATE(), 1, '711', 91), (1, GETDATE(), 2, '711', 91), (2, GETDATE(), 1, '001', 91)")
        ProgramSettings.PointAtTestDatabase("DentypeChange")
        Dim messages = Dialogs.CollectMessages()

        Using form As New DentypeChange.Form1
            form.Show()
            Find(Of ComboBox)(form, "cmb_kanrisya").SelectedItem = "伝票変更"
            Find(Of ComboBox)(form, "cmb_denmoto").SelectedItem = "旧伝票"
            Find(Of ComboBox)(form, "cmb_densaki").SelectedItem = "新伝票"
            Find(Of Button)(form, "Button1").PerformClick()
        End Using

        Assert.Contains("完了しました。", messages)
        Assert.Equal(2, CInt(Db.Scalar("SELECT COUNT(*) FROM buy_detail WHERE company_cd = '711' AND dentype = 92")))
        Assert.Equal(91, CInt(Db.Scalar("SELECT dentype FROM buy_detail WHERE company_cd = '001' AND Denno = 2")))
    End Sub

    <Fact>
    Public Sub DentypeChangeDoesNothingForACompanyWithoutSlipTypes()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('712', N'伝票なし')")
        ProgramSettings.PointAtTestDatabase("DentypeChange")
        Dim messages = Dialogs.CollectMessages()

        Using form As New DentypeChange.Form1
            form.Show()
            Find(Of ComboBox)(form, "cmb_kanrisya").SelectedItem = "伝票なし"
            Find(Of Button)(form, "Button1").PerformClick()
        End Using

        Assert.DoesNotContain("完了しました。", messages)
    End Sub

    <Fact>
    Public Sub KanrisyaCopyRefusesToCopyACompanyOntoItself()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('703', N'自分')")
        Db.Exec("INSERT INTO m_tekiyo (company_cd, tekiyo_cd, tekiyo_name) VALUES ('703', '01', N'摘要')")
        ProgramSettings.PointAtTestDatabase("KanrisyaCopy")
        Dim messages = Dialogs.CollectMessages()

        Using form As New KanrisyaCopy.Form1
            form.Show()
            Find(Of ComboBox)(form, "cmb_moto").SelectedItem = "自分"
            Find(Of ComboBox)(form, "cmb_saki").SelectedItem = "自分"
            For Each name In {"chk_nyukin", "chk_syo_bun", "chk_priority", "chk_cust_bun", "chk_tekiyo", "chk_ken_soryo", "chk_syohin", "chk_cust"}
                Find(Of CheckBox)(form, name).Checked = (name = "chk_tekiyo")
            Next
            Find(Of Button)(form, "Button1").PerformClick()
        End Using

        Assert.DoesNotContain("完了しました。", messages)
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM m_tekiyo WHERE company_cd = '703'")))
    End Sub

    <Fact>
    Public Sub ExecSqlRunsTheScriptsInPathOrderAndStopsAtTheFirstFailure()
        Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "aaExecSql")
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "a"))
        Dim sjis = Text.Encoding.GetEncoding("shift_jis")
        IO.File.WriteAllText(IO.Path.Combine(folder, "a", "z.sql"), "CREATE TABLE t_execsql (seq int, name nvarchar(10))", sjis)
        IO.File.WriteAllText(IO.Path.Combine(folder, "b.sql"), "INSERT INTO t_execsql SELECT COUNT(*) + 1, N'二番目' FROM t_execsql", sjis)
        IO.File.WriteAllText(IO.Path.Combine(folder, "c.sql"), "INSERT INTO no_such_table VALUES (1)", sjis)
        IO.File.WriteAllText(IO.Path.Combine(folder, "d.sql"), "INSERT INTO t_execsql VALUES (9, N'実行されない')", sjis)
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form As New ExecSql.Form1
                form.Show()
                Find(Of Button)(form, "Button1").PerformClick()
            End Using
        Finally
            IO.Directory.Delete(folder, True)
        End Try

        Assert.DoesNotContain("完了しました。", messages)
        Dim rows = Db.Rows("SELECT seq, name FROM t_execsql")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("二番目", rows.Rows(0)("name"))
    End Sub

    <Fact>
    Public Sub RepaireChecksTheDatabaseAndLeavesItInUse()
        Dim messages = Dialogs.CollectMessages()

        Dim shown As String
        Using form As New Repaire.DBRepaire
            form.Show()
            Find(Of Button)(form, "Button1").PerformClick()
            shown = Find(Of TextBox)(form, "TextBox1").Text
        End Using

        Assert.Equal({"完了しました"}, messages.ToArray())
        Assert.Contains("CHECKDB found 0 allocation errors and 0 consistency errors in database 'TAKUHAI2008'.", shown)
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM m_company WHERE company_cd = '001'")))
    End Sub

End Class
