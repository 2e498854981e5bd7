Imports System.Data.SqlClient
Imports Xunit

''' <summary>The database as RegistX's cls_update leaves it: its objects, a function, a procedure, triggers; and the backup/restore of Frm_Mdi.</summary>
Public Class RegistXTest

    Private Shared Function Objects() As List(Of String)
        Return Rows("SELECT name, type FROM sys.objects WHERE type IN ('U', 'V', 'FN', 'P', 'TR') ORDER BY name").Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString().ToLower() & ":" & r("type").ToString().Trim()).ToList()
    End Function

    Private Shared Function RowCounts() As Dictionary(Of String, Long)
        Dim counts As New Dictionary(Of String, Long)
        For Each r As DataRow In Rows("SELECT name FROM sys.tables").Rows
            counts(r("name").ToString()) = CLng(Scalar("SELECT COUNT(*) FROM [" & r("name").ToString() & "]"))
        Next
        Return counts
    End Function

    <Fact>
    Public Sub UpdateLeavesItsObjectsAndASecondRunChangesNothing()
        ' The first run brings the rows other tests wrote up to date (it copies reference rows to every company).
        CollectMessages()
        Using upd As New RegistX.cls_update
            upd.Update()
        End Using
        Dim before = Objects()
        For Each o In {"buy_detail_syohin:U", "t_nyukin:U", "w_nyukin:U", "m_cust_tanka:U", "t_mitumori_d:U", "temp_seikyu_user:U",
                       "v_hassou_renraku:V", "temp_seikyu:V", "gettax:FN", "hasusyori:FN", "dentoiawase:FN",
                       "seikyumeisai1:P", "seikyumeisai3_zei:P", "seikyumeisai5:P", "ryosyusyo:P",
                       "trg_create_buy_detailsyohin:TR", "trg_printstatub2update:TR", "temp_seikyu_insert:TR"}
            Assert.Contains(o, before)
        Next
        Dim counts = RowCounts()

        Using upd As New RegistX.cls_update
            upd.Update()
        End Using

        Assert.Equal(before, Objects())
        Dim after = RowCounts()
        For Each t In counts.Keys
            Assert.True(counts(t) = after(t), t & ": " & counts(t) & " rows before, " & after(t) & " after")
        Next
    End Sub

    <Fact>
    Public Sub GetTaxRoundsByTheCompanyRuleAndKnowsTaxFreeCompanies()
        Exec("DELETE FROM m_company WHERE company_cd IN ('X1', 'X2', 'X3')")
        Exec("INSERT INTO m_company (company_cd, tax_rates, hasusyori_kbn, tax_kbn) VALUES ('X1', 0.08, '1', '0'), ('X2', 0.08, '2', '0'), ('X3', 0.08, '2', '1')")
        Assert.Equal(159D, CDec(Scalar("SELECT dbo.GetTax('X1', 1999)")))
        Assert.Equal(160D, CDec(Scalar("SELECT dbo.GetTax('X2', 1999)")))
        Assert.Equal(0D, CDec(Scalar("SELECT dbo.GetTax('X3', 1999)")))
        Assert.True(IsDBNull(Scalar("SELECT dbo.GetTax('none', 1999)")))
    End Sub

    <Fact>
    Public Sub BaseTableFunctionsGiveTheMonthsOfAYearAndTheDaysOfAMonth()
        ' As 019 frm_zennen reads them: one row per month or day, joined with the company.
        Dim months = Rows("SELECT sdt, edt, m_company.company_cd FROM dbo.getNen('2024/01/01'), m_company WHERE (m_company.company_cd = '001') ORDER BY sdt")
        Assert.Equal(12, months.Rows.Count)
        Assert.Equal(#2024/02/01#, months.Rows(1)("sdt"))
        Assert.Equal(#2024/02/29 23:59:59#, months.Rows(1)("edt"))
        Dim days = Rows("SELECT sdt FROM dbo.getTuki('2024/02/10') ORDER BY sdt")
        Assert.Equal(29, days.Rows.Count)
        Assert.Equal(#2024/02/29#, days.Rows(28)("sdt"))
    End Sub

    ' An order (Buy) with one line (Buy_detail) of product A1.
    Private Shared Sub Order(denno As Integer, qty As Integer, soryo As Integer, printed As String)
        Exec("INSERT INTO Buy (Denno, den_toroku_dt, company_cd, seikyu_cd, seikyu_print_flg, seikyu_taisyo_flg) VALUES (@p0, '2024-05-01', 'S1', 1001, @p1, '1')", denno, printed)
        Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, company_cd, syohin_id1, syohin_name1, Syohin_su1, Syohin_tanka1, Syohin_amount1, Syohin_su2, Syohin_su3, Soryo, hasou_dt, dentype) " &
             "VALUES (@p0, '2024-05-01', 1, 'S1', 'A1', N'りんご', @p1, 100, @p2, 0, 0, @p3, '2024-05-02', '1')", denno, qty, qty * 100, soryo)
    End Sub

    <Fact>
    Public Sub Seikyumeisai1SumsTheUnbilledLinesOfACustomerAndAddsTheCarriage()
        For Each table In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status", "Customer", "m_company", "M_Syohin"}
            Exec("DELETE FROM " & table & " WHERE company_cd = 'S1'")
        Next
        Exec("INSERT INTO m_company (company_cd, company_name, company_zip) VALUES ('S1', N'宅配商事', '1000001')")
        Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, keisyo, Customer_zip, hasusyori_kbn) VALUES (1001, 'S1', N'山田', '001', '1234567', '0')")
        Exec("INSERT INTO M_Syohin (syohin_cd, company_cd, syohin_name, tanka) VALUES ('A1', 'S1', N'りんご', 100)")
        Order(1, 3, 500, "0")
        Order(2, 2, 0, "0")
        Order(3, 9, 700, "1")

        Dim t = Rows("EXEC dbo.Seikyumeisai1 @kbn = '1', @dtkbn = '1', @bank = '1', @tel = '1', @keisyo = '1', @com = 'S1', @seikyucd = 1001, " &
                     "@dts = '2024-05-01', @dte = '2024-05-31', @seikyuid = 0, @regdt = NULL")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal(N("1"), N(t.Rows(0)("N_UnionNo")))
        Assert.Equal("(0001001)", t.Rows(0)("H_8_3_SeikyuCd"))
        Assert.Equal("山田　様", t.Rows(0)("H_7_3_SeikyuName1"))
        Assert.Equal("〒123-4567", t.Rows(0)("H_2_3_SeikyuZip"))
        Assert.Equal(N("5"), N(t.Rows(0)("M_17_18_SyohinSu")))
        Assert.Equal(N("500"), N(t.Rows(0)("M_17_28_SyohinAmount")))
        Assert.Equal("送料", t.Rows(1)("M_17_4_SyohinName"))
        Assert.Equal(N("500"), N(t.Rows(1)("M_17_28_SyohinAmount")))
    End Sub
    Private Shared Function N(v As Object) As Decimal
        Return CDec(v)
    End Function

    <Fact>
    Public Sub TriggersKeepTheProductLinesAndResetThePrintStatusOnADentypeChange()
        For Each t In {"Buy", "Buy_detail", "buy_detail_syohin", "Print_status"}
            Exec("DELETE FROM " & t & " WHERE company_cd = 'S2'")
        Next
        Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, company_cd, syohin_id1, Syohin_su1, syohin_id2, Syohin_su2, Syohin_su3, dentype) VALUES (7, '2024-05-01', 1, 'S2', 'A1', 1, 'B2', 2, 0, '143')")
        Dim lines = Function() Rows("SELECT kbn, syohin_id, Syohin_su FROM buy_detail_syohin WHERE company_cd = 'S2' ORDER BY kbn").Rows.Cast(Of DataRow).Select(Function(r) r("kbn").ToString() & r("syohin_id").ToString() & CDec(r("Syohin_su")).ToString("0")).ToList()
        Assert.Equal({"1A11", "2B22"}, lines())
        Exec("UPDATE Buy_detail SET Syohin_su2 = 0 WHERE company_cd = 'S2'")
        Assert.Equal({"1A11"}, lines())

        Exec("UPDATE Print_status SET export_flg = '1', Den_toiawase = '123' WHERE company_cd = 'S2'")
        Exec("UPDATE Buy_detail SET Syohin_su1 = 4 WHERE company_cd = 'S2'")
        Assert.Equal("1", Scalar("SELECT export_flg FROM Print_status WHERE company_cd = 'S2'"))
        Exec("UPDATE Buy_detail SET dentype = '1' WHERE company_cd = 'S2'")
        Assert.Equal("0", Scalar("SELECT export_flg FROM Print_status WHERE company_cd = 'S2'"))
        Assert.Equal("", Scalar("SELECT Den_toiawase FROM Print_status WHERE company_cd = 'S2'"))
    End Sub

    <Fact>
    Public Sub RestoreBringsBackARowDeletedAfterTheBackup()
        Exec("DELETE FROM m_ctrl WHERE company_cd = 'B1'")
        Exec("INSERT INTO m_ctrl (ctrl_id, ctrl_kbn, company_cd, ctrl_number) VALUES ('ok', '01', 'B1', 5)")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "takuhai" & Guid.NewGuid().ToString("N") & ".2008")
        Dim master = ConnectionString().Replace("Initial Catalog=TAKUHAI2008", "Initial Catalog=master")
        Using con As New SqlConnection(master)
            con.Open()
            Dim backup As New SqlCommand("BACKUP DATABASE [TAKUHAI2008] TO  DISK = @filename WITH NOFORMAT, INIT,  NAME = N'TAKUHAI2008 バックアップ',  SKIP, NOREWIND, NOUNLOAD,  STATS = 1", con)
            backup.Parameters.AddWithValue("@filename", file)
            backup.ExecuteNonQuery()
            Exec("DELETE FROM m_ctrl WHERE company_cd = 'B1'")
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM m_ctrl WHERE company_cd = 'B1'")))
            SqlConnection.ClearAllPools()
            Dim restore As New SqlCommand("RESTORE DATABASE [TAKUHAI2008] FROM  DISK = @filename WITH  FILE = 1,  NOUNLOAD, REPLACE , STATS = 1", con)
            restore.Parameters.AddWithValue("@filename", file)
            restore.ExecuteNonQuery()
        End Using
        Assert.Equal(5D, CDec(Scalar("SELECT ctrl_number FROM m_ctrl WHERE company_cd = 'B1'")))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ReservationViewListsAReservationOnceWithOrWithoutItsSlipType()
        ' The time slot 1 is seeded for four carriers; the reservation has no slip type at first.
        Exec("DELETE FROM t_reservation WHERE company_cd = '001' AND reserve_no = 99001")
        Exec("INSERT INTO t_reservation (company_cd, reserve_no, den_toroku_dt, haitatsu_kibo_jikan) VALUES ('001', 99001, '2024-05-01', '1')")
        Dim count = Function() CInt(Scalar("SELECT COUNT(*) FROM v_reservation WHERE company_cd = '001' AND reserve_no = 99001"))
        Assert.Equal(1, count())
        Exec("UPDATE t_reservation SET dentype = '100' WHERE company_cd = '001' AND reserve_no = 99001")
        Assert.Equal(1, count())
        Assert.Equal("午前中", Scalar("SELECT jikan_name FROM v_reservation WHERE company_cd = '001' AND reserve_no = 99001"))
    End Sub

    <Fact>
    Public Sub UpdateRenamesTheHolidayTokenInMailTemplates()
        Exec("DELETE FROM t_mail_hinagata WHERE hinagata_name = N'連休テスト'")
        Exec("INSERT INTO t_mail_hinagata (kbn, kenmei, honbun, hinagata_name) VALUES ('1', N'件名', N'お届け：【ゴールデンウィーク送付】', N'連休テスト')")
        CollectMessages()
        Using upd As New RegistX.cls_update
            upd.Update()
        End Using
        Assert.Equal("お届け：【祝日期間中送付】", Scalar("SELECT honbun FROM t_mail_hinagata WHERE hinagata_name = N'連休テスト'"))
    End Sub

    <Fact>
    Public Sub DeletingTwoCompaniesAtOnceClearsTheRowsOfEach()
        Exec("DELETE FROM m_company WHERE company_cd IN ('D1', 'D2')")
        Exec("DELETE FROM Nyukin WHERE company_cd IN ('D1', 'D2')")
        Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('D1', N'一'), ('D2', N'二')")
        Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('01', 'D1', N'現金'), ('01', 'D2', N'現金')")
        Exec("DELETE FROM m_company WHERE company_cd IN ('D1', 'D2')")
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Nyukin WHERE company_cd IN ('D1', 'D2')")))
    End Sub

End Class
