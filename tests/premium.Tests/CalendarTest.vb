Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>The shell's calendar: a day's double click opens 送り状印刷 listing the unprinted slips of that day (a company with its season start set).</summary>
Public Class CalendarTest

    <Fact>
    Public Sub ADayOfTheCalendarListsThatDaysSlips()
        Db.Exec("DELETE FROM m_company WHERE company_cd = '936'")
        Db.Exec("DELETE FROM Buy WHERE company_cd = '936'")
        Db.Exec("DELETE FROM Buy_detail WHERE company_cd = '936'")
        Db.Exec("DELETE FROM User_DenType WHERE company_cd = '936'")
        Db.Exec("INSERT INTO m_company (company_cd, company_name, narabi, season_dt) VALUES ('936', N'暦会社', 936, @p0)", Date.Today.AddMonths(-3))
        ' The menu takes a company's season only when the login has a default slip type for it (Cls_company.SearchKey).
        Db.Exec("INSERT INTO User_DenType (username, company_cd, dentype, denname, hyoji_flg, syoki_flg) VALUES (SYSTEM_USER, '936', '101', N'送り状', '1', '1')")
        Db.Exec("INSERT INTO Buy (company_cd, Denno, den_toroku_dt, Customer_id, Customer_name, seikyu_cd) VALUES ('936', 93601, @p0, 1, N'依頼', 1)", Date.Today.AddMonths(-2))
        For Each line In {New With {.no = 1, .name = "当日届", .day = Date.Today}, New With {.no = 2, .name = "翌日届", .day = Date.Today.AddDays(1)}}
            Db.Exec("INSERT INTO Buy_detail (company_cd, Denno, den_toroku_dt, row_no, sort_no, dentype, Customer_id, Customer_name, haitatsu_kibo_dt, yotei_dt, print_flg) " &
                    "VALUES ('936', 93601, @p0, @p1, @p1, 101, 2, @p2, @p3, @p3, '0')", Date.Today.AddMonths(-2), line.no, line.name, line.day)
        Next
        Dim listed As New List(Of String)
        Dim messages As List(Of String) = Nothing
        Dim shell = Shell2010.Start(messages)
        Try
            Shell2010.SelectCompany(shell, "暦会社")
            Shell2010.WhenShown("frm_denprint", Sub(f)
                                                    Dim sheet = Shell2010.Find(Of FpSpread)(f, "fp_list").ActiveSheet
                                                    For r = 0 To sheet.RowCount - 1
                                                        listed.Add(String.Join("|", Enumerable.Range(0, sheet.ColumnCount).Select(Function(c) CStr(sheet.GetValue(r, c)))))
                                                    Next
                                                    f.Close()
                                                End Sub)
            Dim calendar = Shell2010.Find(Of Control)(shell, "Uc_calender1")
            Dim day = calendar.Controls.OfType(Of Label)().First(Function(l) Date.Today.Equals(l.Tag))
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(day, {EventArgs.Empty})

            Assert.Contains("当日届", Assert.Single(listed))
            Assert.Empty(Shell2010.Others(messages))
        Finally
            Shell2010.Close(shell)
            Db.Exec("DELETE FROM Buy_detail WHERE company_cd = '936'")
            Db.Exec("DELETE FROM Buy WHERE company_cd = '936'")
            Db.Exec("DELETE FROM m_company WHERE company_cd = '936'")
            Db.Exec("DELETE FROM User_DenType WHERE company_cd = '936'")
        End Try
    End Sub

End Class
