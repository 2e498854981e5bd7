Imports Xunit

''' <summary>brige.exe: the web shop's order taken into premium as an order with its invoice (command 2).</summary>
Public Class BrigeTest

    Private Shared Function Brige(ParamArray args() As String) As Integer
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(dir, "brige.exe") & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .WorkingDirectory = dir}
        Using p = Process.Start(info)
            If Not p.WaitForExit(120000) Then p.Kill() : Return -1
            Return p.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub AWebOrderBecomesAnOrderWithItsCustomersAndInvoice()
        ' brige takes the company only when the login has its default slip type (使用伝票設定), as a user's setup leaves it.
        Dim slip = Db.Scalar("SELECT syoki_flg FROM User_DenType WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'")
        Db.Exec("UPDATE User_DenType SET syoki_flg = '1' WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'")
        Try
            TakeAWebOrder()
        Finally
            Db.Exec("UPDATE User_DenType SET syoki_flg = @p0 WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'", slip)
        End Try
    End Sub

    <Fact>
    Public Sub AWebOrderOfAKnownCustomerKeepsItsPaymentCode()
        ' An order whose ordering customer is already registered (irai_id set) reuses that customer; the order keeps its own payment code 002 (後入金), so its payment status is 2.
        Dim slip = Db.Scalar("SELECT syoki_flg FROM User_DenType WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'")
        Db.Exec("UPDATE User_DenType SET syoki_flg = '1' WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'")
        Try
            Dim orderno = 7800000 + New Random().Next(99999)
            Dim orderdate = New Date(2026, 11, 4, 9, 15, 0)
            Dim custid = 9924000 + orderno Mod 1000
            Db.Exec("DELETE FROM Customer WHERE company_cd = '001' AND Customer_id = @p0", custid)
            Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_tel, non_search_flg, send_flg) VALUES (@p0, '001', N'常連次郎', N'ｼﾞｮｳﾚﾝｼﾞﾛｳ', '03-2222-3333', '0', '1')", custid)
            Db.Exec("IF NOT EXISTS (SELECT * FROM m_syohin WHERE company_cd = '001' AND syohin_cd = 'WEB77') INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka, syo_flg, kumiawase_flg) VALUES ('001', 'WEB77', N'ウェブりんご', 1500, '1', '0')")
            Db.Exec("INSERT INTO t_weborder_h (orderdate, orderno, irainame, iraikana, iraizip, iraipref, iraiadd1, iraitel, iraiemail, todokename, todokekana, todokezip, todokepref, todokeadd1, todoketel, soryo, daihiki, nyukin_cd, dentype, biko, torikomi_flg, irai_id) " &
                    "VALUES (@p0, @p1, N'常連次郎', N'ジョウレンジロウ', '100-0001', N'東京都', N'千代田区3-3', '03-2222-3333', 'jiro@example.jp', N'届先花子', N'トドケサキハナコ', '530-0001', N'大阪府', N'北区2-2', '06-3333-4444', '800', '0', '002', '1', '', '0', @p2)", orderdate, orderno, custid)
            Db.Exec("INSERT INTO t_weborder_d (orderdate, orderno, row, syocd, syoname, suryo, tanka, syohin_id) VALUES (@p0, @p1, 1, 'WEB77', N'ウェブりんご', '1', '1500', 'WEB77')", orderdate, orderno)

            Assert.Equal(0, Brige("2", "001", orderno.ToString(), orderdate.ToString("yyyy/MM/dd HH:mm:ss")))

            Dim denno = Db.Scalar("SELECT Denno FROM t_weborder_h WHERE orderno = @p0", orderno)
            Dim buy = Db.Rows("SELECT Customer_id, Customer_nyukin, Nyukin_Status FROM Buy WHERE company_cd = '001' AND Denno = @p0", denno).Rows(0)
            Assert.Equal(CLng(custid), CLng(buy("Customer_id")))
            Assert.Equal("002", buy("Customer_nyukin").ToString())
            Assert.Equal("2", buy("Nyukin_Status").ToString())
        Finally
            Db.Exec("UPDATE User_DenType SET syoki_flg = @p0 WHERE company_cd = '001' AND username = SYSTEM_USER AND dentype = '101'", slip)
        End Try
    End Sub

    Private Shared Sub TakeAWebOrder()
        Dim orderno = 7700000 + New Random().Next(99999)
        Dim orderdate = New Date(2026, 11, 3, 10, 20, 30)
        Db.Exec("IF NOT EXISTS (SELECT * FROM m_syohin WHERE company_cd = '001' AND syohin_cd = 'WEB77') INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka, syo_flg, kumiawase_flg) VALUES ('001', 'WEB77', N'ウェブりんご', 1500, '1', '0')")
        Db.Exec("INSERT INTO t_weborder_h (orderdate, orderno, irainame, iraikana, iraizip, iraipref, iraiadd1, iraitel, iraiemail, todokename, todokekana, todokezip, todokepref, todokeadd1, todoketel, soryo, daihiki, nyukin_cd, dentype, biko, torikomi_flg) " &
                "VALUES (@p0, @p1, N'注文一郎', N'チュウモンイチロウ', '100-0001', N'東京都', N'千代田区1-1', '03-1111-2222', 'ichiro@example.jp', N'届先花子', N'トドケサキハナコ', '530-0001', N'大阪府', N'北区2-2', '06-3333-4444', '800', '0', '001', '1', N'午前中', '0')", orderdate, orderno)
        Db.Exec("INSERT INTO t_weborder_d (orderdate, orderno, row, syocd, syoname, suryo, tanka, syohin_id) VALUES (@p0, @p1, 1, 'WEB77', N'ウェブりんご', '2', '1500', 'WEB77')", orderdate, orderno)

        Assert.Equal(0, Brige("2", "001", orderno.ToString(), orderdate.ToString("yyyy/MM/dd HH:mm:ss")))

        Dim web = Db.Rows("SELECT torikomi_flg, irai_id, todoke_id, Denno FROM t_weborder_h WHERE orderno = @p0", orderno).Rows(0)
        Assert.Equal("1", web("torikomi_flg"))
        Dim buy = Db.Rows("SELECT Customer_id, Customer_name, Customer_tel, seikyu_no, biko FROM Buy WHERE company_cd = '001' AND Denno = @p0", web("Denno")).Rows(0)
        Assert.Equal("注文一郎", buy("Customer_name"))
        Assert.Equal(CLng(web("irai_id")), CLng(buy("Customer_id")))
        Assert.Equal("午前中", buy("biko"))
        Dim detail = Db.Rows("SELECT Customer_id, Customer_name, syohin_id1, Syohin_su1, Syohin_amount1, Soryo FROM buy_detail WHERE company_cd = '001' AND Denno = @p0", web("Denno")).Rows(0)
        Assert.Equal("届先花子", detail("Customer_name"))
        Assert.Equal(CLng(web("todoke_id")), CLng(detail("Customer_id")))
        Assert.Equal("WEB77", detail("syohin_id1"))
        Assert.Equal(3000D, CDec(detail("Syohin_amount1")))
        Assert.Equal(800D, CDec(detail("Soryo")))
        Assert.Equal("大阪府", Db.Scalar("SELECT Customer_add1 FROM Customer WHERE company_cd = '001' AND Customer_id = @p0", web("todoke_id")))
        Assert.Equal(CLng(web("irai_id")), CLng(Db.Scalar("SELECT seikyu_cd FROM t_seikyu WHERE company_cd = '001' AND seikyu_no = @p0", buy("seikyu_no"))))
    End Sub

End Class
