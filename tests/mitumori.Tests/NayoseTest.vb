Imports Xunit

''' <summary>名寄せ: duplicate customers found by the ticked fields, and the simple tool's merge.</summary>
Public Class NayoseTest

    <Fact>
    Public Sub DuplicatesAreFoundByName()
        For Each c In {(1, "鈴木一郎"), (2, "鈴木一郎"), (3, "佐藤花子")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name) VALUES ('861', @p0, @p1)", c.Item1, c.Item2)
        Next
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "861"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            Assert.Equal(1, grid.ActiveSheet.RowCount)
            Assert.Equal("鈴木一郎", grid.ActiveSheet.Cells(0, 1).Value.ToString)
            Assert.Equal("2", grid.ActiveSheet.Cells(0, 12).Value.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub DuplicatesAreFoundByTheJoinedAddress()
        For Each c In {(1, "東京都", "千代田区1-1"), (2, "東京都千代田区", "1-1"), (3, "大阪府", "大阪市1-1")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_add1, Customer_add2, Customer_add3) VALUES ('791', @p0, N'客', @p1, @p2, '')", c.Item1, c.Item2, c.Item3)
        Next
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "791"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chk_addjoin", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            Assert.Equal(1, grid.ActiveSheet.RowCount)
            Assert.Equal("2", grid.ActiveSheet.Cells(0, 12).Value.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub GroupIsMergedWithItsOrdersMoved()
        For Each c In {(1, "0311112222"), (2, "0311113333")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_tel, send_flg) VALUES ('862', @p0, N'鈴木一郎', N'ｽｽﾞｷｲﾁﾛｳ', @p1, '1')", c.Item1, c.Item2)
            Db.Exec("INSERT INTO t_jutyu_h (company_cd, jutyu_no, jutyu_reg_dt, Customer_id) VALUES ('862', @p0, '2024-06-01', @p0)", c.Item1)
        Next
        Dim messages = Dialogs.CollectMessages()
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "862"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dim closeDetail As New Timer With {.Interval = 200}
            AddHandler closeDetail.Tick, Sub()
                                             Dim detail = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is nayose.Frm_nayose_detail AndAlso f.Visible)
                                             If detail Is Nothing Then Return
                                             closeDetail.Stop()
                                             DirectCast(detail.Controls.Find("cb_exe", True)(0), Button).PerformClick()
                                             detail.Close()
                                         End Sub
            closeDetail.Start()
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            grid.ActiveSheet.SetActiveCell(0, 0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        End Using
        Dim ids = Db.Rows("SELECT Customer_id FROM Customer WHERE company_cd = '862'")
        Assert.Equal(1, ids.Rows.Count)
        Dim kept = CInt(ids.Rows(0)(0))
        Dim owners = Db.Rows("SELECT DISTINCT Customer_id FROM t_jutyu_h WHERE company_cd = '862'")
        Assert.Equal(1, owners.Rows.Count)
        Assert.Equal(kept, CInt(owners.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub MergeKeepsOneLinkToARecipientBothHad()
        For Each c In {(1, "0311116666"), (2, "0311117777")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_tel, send_flg) VALUES ('873', @p0, N'渡辺五郎', N'ﾜﾀﾅﾍﾞｺﾞﾛｳ', @p1, '1')", c.Item1, c.Item2)
        Next
        Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, receive_flg) VALUES ('873', 9, N'共通の届け先', '1'), ('873', 10, N'片方の届け先', '1')")
        Db.Exec("INSERT INTO Combination (Irainin_id, Todoke_id, company_cd) VALUES (1, 9, '873'), (2, 9, '873'), (2, 10, '873')")
        Dim messages = Dialogs.CollectMessages()
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "873"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dialogs.OnNextDialog(Sub(detail)
                                     DirectCast(detail.Controls.Find("cb_exe", True)(0), Button).PerformClick()
                                     detail.Close()
                                 End Sub)
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            grid.ActiveSheet.SetActiveCell(0, 0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        End Using
        Dim kept = CInt(Db.Scalar("SELECT Customer_id FROM Customer WHERE company_cd = '873' AND Customer_name = N'渡辺五郎'"))
        Dim todoke = Db.Rows("SELECT Todoke_id FROM Combination WHERE company_cd = '873' AND Irainin_id = @p0 ORDER BY Todoke_id", kept)
        Assert.Equal({9, 10}, todoke.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
    End Sub

    <Fact>
    Public Sub MemosOfTheGroupAreKeptOnMerge()
        For Each c In {(1, "0311114444", "古い住所"), (2, "0311115555", "贈答多し")}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name, Customer_kana, Customer_tel, send_flg, Cust_memo) VALUES ('868', @p0, N'田中一郎', N'ﾀﾅｶｲﾁﾛｳ', @p1, '1', @p2)", c.Item1, c.Item2, c.Item3)
        Next
        Dim messages = Dialogs.CollectMessages()
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = "868"}
        Using frm As New nayose.Frm_nayose
            frm.SetValue(glovals)
            frm.Show()
            Application.DoEvents()
            DirectCast(frm.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("btnSearch", True)(0), Button).PerformClick()
            Dialogs.OnNextDialog(Sub(detail)
                                     Dialogs.OnNextDialog(Sub(memo)
                                                              DirectCast(memo.Controls.Find("chk_memo1", True)(0), CheckBox).Checked = True
                                                              DirectCast(memo.Controls.Find("cb_ok", True)(0), Button).PerformClick()
                                                          End Sub)
                                     DirectCast(detail.Controls.Find("cb_memo", True)(0), Button).PerformClick()
                                     DirectCast(detail.Controls.Find("cb_exe", True)(0), Button).PerformClick()
                                     detail.Close()
                                 End Sub)
            Dim grid = DirectCast(frm.Controls.Find("FpSpread1", True)(0), FarPoint.Win.Spread.FpSpread)
            grid.ActiveSheet.SetActiveCell(0, 0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.Space)})
        End Using
        Dim memos = Db.Rows("SELECT Cust_memo FROM Customer WHERE company_cd = '868'")
        Assert.Equal(1, memos.Rows.Count)
        Assert.Contains("古い住所", memos.Rows(0)(0).ToString)
        Assert.Contains("贈答多し", memos.Rows(0)(0).ToString)
    End Sub

    ''' <summary>nayose.exe's own tools read the company and the database from their settings.</summary>
    Private Shared Sub PointToolsAt(company As String)
        ProgramSettings.PointAtTestDatabase("nayose")
        Dim type = Reflection.Assembly.Load("nayose").GetType("nayose.My.MySettings")
        DirectCast(type.GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)("compcd") = company
    End Sub

    ''' <summary>Opens a tool from nayose.exe's menu, searches by name and runs its merge.</summary>
    Private Shared Sub RunTool(button As String)
        Dim messages = Dialogs.CollectMessages()
        Using menu As New nayose.Frm_menu
            menu.Show()
            Application.DoEvents()
            Dialogs.OnNextDialog(Sub(tool)
                                     DirectCast(tool.Controls.Find("chb_simei", True)(0), CheckBox).Checked = True
                                     DirectCast(tool.Controls.Find("btnSearch", True)(0), Button).PerformClick()
                                     Dim grid = DirectCast(tool.Controls.Find("gvUnify", True)(0), DataGridView)
                                     If button = "Button2" Then grid.Rows(1).Cells("CB1").Value = True
                                     DirectCast(tool.Controls.Find("btnUnify", True)(0), Button).PerformClick()
                                     tool.Close()
                                 End Sub)
            DirectCast(menu.Controls.Find(button, True)(0), Button).PerformClick()
        End Using
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub SimpleToolMergesDuplicatesWithTheirOrders()
        PointToolsAt("869")
        For Each id In {5, 6}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name) VALUES ('869', @p0, N'高橋次郎')", id)
            Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, Customer_id, company_cd) VALUES (@p0, '2024-06-01', @p0, '869')", id)
        Next
        Try
            RunTool("Button1")
        Finally
            PointToolsAt("001")
        End Try
        Assert.Equal(5, CInt(Db.Scalar("SELECT Customer_id FROM Customer WHERE company_cd = '869'")))
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM Buy WHERE company_cd = '869' AND Customer_id <> 5")))
    End Sub

    <Fact>
    Public Sub SimpleToolDeletesTheTickedDuplicate()
        PointToolsAt("870")
        For Each id In {5, 6}
            Db.Exec("INSERT INTO Customer (company_cd, Customer_id, Customer_name) VALUES ('870', @p0, N'伊藤三郎')", id)
        Next
        Try
            RunTool("Button2")
        Finally
            PointToolsAt("001")
        End Try
        Assert.Equal(5, CInt(Db.Scalar("SELECT Customer_id FROM Customer WHERE company_cd = '870'")))
    End Sub

End Class
