Imports FarPoint.Win.Spread
Imports Xunit

''' <summary>The tabs of the customer screen, opened for a stored customer as the search screen's 修正 button opens it.</summary>
Public Class CustomerTabsTest

    Private Shared Function OpenCustomer(company As String, id As Long) As kihon.Frm_cust
        ProgramSettings.PointAtTestDatabase("kihon", "TAKUHAIConnectionString")
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, Customer_tel, non_search_flg, send_flg) VALUES (@p0, @p1, N'親', N'ｵﾔ', '0311110000', '0', '1')", id, company)
        Dim glovals As Object = New cls.Cls_GlovalValiable With {.gs_company = company}
        Dim frm As New kihon.Frm_cust With {
            .il_custid = CStr(id),
            .ParentFrm = kihon.EnumParentFrm.Customer,
            .CustKbn = kihon.EnumCustomerKbn.All,
            .RowStatus = kihon.EnumRowStatus.ModifyRow}
        frm.SetValue(glovals)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Tab(frm As Form, radio As String, panel As String) As Control
        MasterTest.Find(Of RadioButton)(frm, radio).Checked = True
        Application.DoEvents()
        Return MasterTest.Find(Of Control)(frm, panel)
    End Function

    ''' <summary>The child customer screen a tab opens: a name and phone typed, saved, closed.</summary>
    Private Shared Sub SaveChild(child As Form, name As String)
        MasterTest.Find(Of Control)(child, "txt_Customer_tel").Text = "0322223333"
        MasterTest.Find(Of Control)(child, "txt_customer_name").Text = name
        MasterTest.Find(Of Control)(child, "txt_Customer_kana").Text = "ｺ"
        MasterTest.Press(child, "cb_update")
        child.Close()
    End Sub

    <Fact>
    Public Sub RecipientIsAddedAndLinked()
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("831", 900)
            Dim panel = Tab(frm, "rb_todoke", "Uct_cust_todoke1")
            Dialogs.OnNextDialog(Sub(child) SaveChild(child, "届け先一郎"))
            MasterTest.Press(panel, "cb_new")
            Assert.Equal(1, MasterTest.Find(Of FpSpread)(panel, "fp_list").ActiveSheet.RowCount)
        End Using
        Dim rows = Db.Rows("SELECT c.Customer_name, c.receive_flg FROM Combination m JOIN Customer c ON c.Customer_id = m.Todoke_id AND c.company_cd = m.company_cd WHERE m.company_cd = '831' AND m.Irainin_id = 900")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("届け先一郎", rows.Rows(0)("Customer_name"))
        Assert.Equal("1", rows.Rows(0)("receive_flg").ToString)
    End Sub

    <Fact>
    Public Sub FamilyMemberJoinsTheHousehold()
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("832", 900)
            Dim panel = Tab(frm, "rb_kazoku", "Uct_cust_kazoku1")
            Dialogs.OnNextDialog(Sub(child) SaveChild(child, "家族花子"))
            MasterTest.Press(panel, "cb_new")
        End Using
        Dim rows = Db.Rows("SELECT Customer_name, setai_cd FROM Customer WHERE company_cd = '832' ORDER BY Customer_id")
        Assert.Equal(2, rows.Rows.Count)
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(900, CInt(r("setai_cd"))))
    End Sub

    <Fact>
    Public Sub ContactRecordIsSaved()
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("833", 5)
            Dim panel = Tab(frm, "rb_taiou", "Uct_cust_taiou1")
            MasterTest.Press(panel, "cb_detail_add")
            Dim grid = MasterTest.Find(Of FpSpread)(panel, "fp_list")
            MasterTest.Type(grid, 0, 0, "2024/05/01")
            MasterTest.Type(grid, 0, 2, "電話で問合せ")
            MasterTest.Press(frm, "cb_update")
        End Using
        Dim rows = Db.Rows("SELECT taiou_dt, taiou_naiyo FROM t_taiou_naiyo WHERE company_cd = '833' AND Customer_id = 5")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("電話で問合せ", rows.Rows(0)("taiou_naiyo"))
        Assert.Equal(New Date(2024, 5, 1), CDate(rows.Rows(0)("taiou_dt")).Date)
    End Sub

    <Fact>
    Public Sub CustomerPriceIsSavedFromTheProductList()
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('834', 'T01', N'みかん', 1000)")
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("834", 5)
            Dim panel = Tab(frm, "rb_tanka", "Uct_cust_tanka1")
            Dialogs.OnNextDialog(Sub(lookup)
                                     Dim list = MasterTest.Find(Of FpSpread)(lookup, "fp_list").ActiveSheet
                                     list.Cells(0, 0).Value = True
                                     MasterTest.Press(lookup, "Button1")
                                 End Sub)
            MasterTest.Press(panel, "cb_detail_add")
            Dim grid = MasterTest.Find(Of FpSpread)(panel, "fp_list")
            Assert.Equal(1, grid.ActiveSheet.RowCount)
            MasterTest.Type(grid, 0, 3, "800")
            MasterTest.Press(frm, "cb_update")
        End Using
        Assert.Equal(800, CInt(Db.Scalar("SELECT tanka FROM m_cust_tanka WHERE company_cd = '834' AND customer_id = 5 AND syohin_cd = 'T01'")))
    End Sub

    <Fact>
    Public Sub CustomerPricesAreLoweredByAPercentCutDown()
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('849', 'T01', N'みかん', 333)")
        Db.Exec("INSERT INTO m_cust_tanka (company_cd, customer_id, syohin_cd, tanka) VALUES ('849', 5, 'T01', 333)")
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("849", 5)
            Dim panel = Tab(frm, "rb_tanka", "Uct_cust_tanka1")
            Dialogs.OnNextDialog(Sub(change)
                                     MasterTest.Find(Of RadioButton)(change, "rb_parcent").Checked = True
                                     MasterTest.Find(Of Control)(change, "txt_num").Text = "10"
                                     MasterTest.Find(Of ComboBox)(change, "cmb_hasu").SelectedIndex = 1
                                     MasterTest.Press(change, "cb_change")
                                 End Sub)
            MasterTest.Press(panel, "cb_change_tanka")
            MasterTest.Press(frm, "cb_update")
        End Using
        ' 333 less 10% is 299.7, cut down to 299.
        Assert.Equal(299, CInt(Db.Scalar("SELECT tanka FROM m_cust_tanka WHERE company_cd = '849' AND customer_id = 5 AND syohin_cd = 'T01'")))
    End Sub

    <Fact>
    Public Sub RecipientRosterIsPrinted()
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("839", 7)
            Dim panel = Tab(frm, "rb_todoke", "Uct_cust_todoke1")
            Dim started = Date.Now
            Printed.PrintFromPreview()
            MasterTest.Press(panel, "cb_print")
            Assert.NotNull(Printed.NewestPdf(started))
        End Using
        Assert.Equal(7, CInt(Db.Scalar("SELECT Customer_id FROM w_cust_print WHERE company_cd = '839' AND sysuser = SYSTEM_USER")))
    End Sub

    ''' <summary>Ticks the first row of a 組み合せ登録 list and saves it.</summary>
    Private Shared Sub TickFirstAndSave(combi As Form)
        MasterTest.Find(Of FpSpread)(combi, "fp_list").ActiveSheet.Cells(0, 0).Value = True
        MasterTest.Press(combi, "cb_update")
    End Sub

    <Fact>
    Public Sub RecipientIsCombinedFromTheList()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg, receive_flg) VALUES (901, '841', N'既存届け先', N'ｷｿﾞﾝ', '0', '0', '0')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("841", 900)
            Dim panel = Tab(frm, "rb_todoke", "Uct_cust_todoke1")
            Dialogs.OnNextDialog(AddressOf TickFirstAndSave)
            MasterTest.Press(panel, "cb_combi")
            Assert.Equal(1, MasterTest.Find(Of FpSpread)(panel, "fp_list").ActiveSheet.RowCount)
        End Using
        Assert.Equal(901, CInt(Db.Scalar("SELECT Todoke_id FROM Combination WHERE company_cd = '841' AND Irainin_id = 900")))
        Assert.Equal("1", Db.Scalar("SELECT receive_flg FROM Customer WHERE company_cd = '841' AND Customer_id = 901").ToString)
    End Sub

    <Fact>
    Public Sub FamilyIsCombinedFromTheList()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg) VALUES (901, '842', N'既存家族', N'ｷｿﾞﾝ', '0', '1')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("842", 900)
            Dim panel = Tab(frm, "rb_kazoku", "Uct_cust_kazoku1")
            Dialogs.OnNextDialog(AddressOf TickFirstAndSave)
            MasterTest.Press(panel, "cb_combi")
        End Using
        Dim rows = Db.Rows("SELECT setai_cd FROM Customer WHERE company_cd = '842'")
        Assert.Equal(2, rows.Rows.Count)
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(900, CInt(r("setai_cd"))))
    End Sub

    <Fact>
    Public Sub HouseholdHeadIsChanged()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, Customer_kana, non_search_flg, send_flg, setai_cd) VALUES (901, '843', N'新世帯主', N'ｱﾀﾗｼｲ', '0', '1', 900)")
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("843", 900)
            Db.Exec("UPDATE Customer SET setai_cd = 900 WHERE company_cd = '843' AND Customer_id = 900")
            Dim panel = Tab(frm, "rb_kazoku", "Uct_cust_kazoku1")
            Dialogs.OnNextDialog(Sub(henko)
                                     Dim list = MasterTest.Find(Of ListBox)(henko, "lst_kazoku")
                                     Assert.Equal(2, list.Items.Count)
                                     list.SelectedIndex = list.Items.Cast(Of Object).ToList.FindIndex(Function(i) i.ToString.Contains("新世帯主"))
                                     MasterTest.Press(henko, "cb_update")
                                 End Sub)
            MasterTest.Press(panel, "cb_setai_henko")
        End Using
        Dim rows = Db.Rows("SELECT setai_cd FROM Customer WHERE company_cd = '843'")
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(901, CInt(r("setai_cd"))))
    End Sub

    <Fact>
    Public Sub PurchaseHistoryIsListedAndPrinted()
        Db.Exec("INSERT INTO Customer (Customer_id, company_cd, Customer_name, non_search_flg, receive_flg) VALUES (8, '844', N'届け先', '0', '1')")
        Db.Exec("INSERT INTO Combination (Irainin_id, Todoke_id, company_cd) VALUES (7, 8, '844')")
        Db.Exec("INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name, tanka) VALUES ('844', 'R01', N'りんご', 500)")
        Db.Exec("INSERT INTO Buy (Denno, den_toroku_dt, Customer_id, company_cd) VALUES (1, '2024-05-10', 7, '844')")
        Db.Exec("INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, Customer_id, syohin_id1, syohin_name1, Syohin_su1, Syohin_tanka1, Syohin_amount1, Soryo, sort_no, company_cd) " &
                "VALUES (1, '2024-05-10', 1, 8, 'R01', N'りんご', 2, 500, 1000, 800, 1, '844')")
        Dim messages = Dialogs.CollectMessages()
        Using frm = OpenCustomer("844", 7)
            Dim panel = Tab(frm, "rb_rireki", "Uct_cust_rireki1")
            MasterTest.Find(Of Control)(panel, "txt_dts").Text = "2024/05/01"
            MasterTest.Find(Of Control)(panel, "txt_dte").Text = "2024/05/31"
            MasterTest.Press(panel, "cb_search")
            Dim list = MasterTest.Find(Of FpSpread)(panel, "fp_list").ActiveSheet
            Assert.Equal(1, list.RowCount)
            Assert.Equal("りんご", list.Cells(0, 2).Value.ToString)
            Dim started = Date.Now
            Printed.PrintFromPreview()
            MasterTest.Press(panel, "cb_print")
            Assert.NotNull(Printed.NewestPdf(started))
        End Using
        Assert.Empty(messages)
    End Sub

End Class
