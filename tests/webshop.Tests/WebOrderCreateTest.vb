Imports Xunit

Partial Public Class WebOrderTest

    ''' <summary>注文データ取込 → 詳細 → 注文データ作成: Frm_web_detail starts brige.exe beside the programs and waits for it.</summary>
    <Fact>
    Public Sub CreatingAWebOrderMakesTheOrderWithItsCustomersAndProducts()
        Dim orderno = 800000 + New Random().Next(99999)
        PutOrder(orderno)
        Db.Exec("IF NOT EXISTS (SELECT * FROM Nyukin WHERE company_cd = '001' AND web_siharai = N'代金引換') INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name, web_siharai) VALUES ('D01', '001', N'代引', N'代金引換')")
        For Each p In {New String() {"101", "りんご 5kg"}, New String() {"102", "ジュース"}}
            Db.Exec("IF NOT EXISTS (SELECT * FROM m_syohin WHERE company_cd = '001' AND syohin_cd = @p0) INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka, syo_flg, kumiawase_flg) VALUES ('001', @p0, @p1, 100, '1', '0')", p(0), p(1))
        Next
        ' The shop's 宅配便 is slip type 101 (配送設定), the login's default slip, which brige needs to take the company.
        Dim slip = Db.Rows("SELECT syoki_flg, web_haiso FROM User_DenType WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'").Rows(0)
        Db.Exec("UPDATE User_DenType SET syoki_flg = '1', web_haiso = N'宅配便' WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'")
        Dim messages = Dialogs.CollectMessages()
        Try
            Using list = Opened(Of Cls_takuhai.Frm_web_torikomi)()
                Dialogs.OnNextDialog(Sub(form)
                                         Find(Of Button)(form, "cb_create").PerformClick()
                                         Find(Of Button)(form, "cb_close").PerformClick()
                                     End Sub)
                Dim grid = Find(Of FarPoint.Win.Spread.FpSpread)(list, "fp_list")
                PressCell(grid, RowOf(grid.ActiveSheet, 10, orderno.ToString), 0)
            End Using
        Finally
            Db.Exec("UPDATE User_DenType SET syoki_flg = @p0, web_haiso = @p1 WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'", slip("syoki_flg"), slip("web_haiso"))
        End Try
        Assert.Empty(messages)

        Dim web = Db.Rows("SELECT torikomi_flg, irai_id, Denno FROM t_weborder_h WHERE orderno = @p0", orderno).Rows(0)
        Assert.Equal("1", web("torikomi_flg").ToString)
        Dim buy = Db.Rows("SELECT Customer_id, Customer_name FROM Buy WHERE company_cd = '001' AND Denno = @p0", web("Denno")).Rows(0)
        Assert.Equal("山田花子", buy("Customer_name"))
        Assert.Equal(CLng(web("irai_id")), CLng(buy("Customer_id")))
        Dim detail = Db.Rows("SELECT Customer_name, syohin_id1, Syohin_su1, syohin_id2, Syohin_su2 FROM Buy_detail WHERE company_cd = '001' AND Denno = @p0", web("Denno")).Rows(0)
        Assert.Equal("山田太郎", detail("Customer_name"))
        Assert.Equal({"101", "2", "102", "1"}, {detail("syohin_id1").ToString, CInt(detail("Syohin_su1")).ToString, detail("syohin_id2").ToString, CInt(detail("Syohin_su2")).ToString})
    End Sub

End Class
